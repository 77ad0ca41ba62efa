Option Explicit On 

Imports System.Data.SqlClient
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataMapping

''' <summary>
''' This is mapped to the AGENCYPROGRAMLOCATION table
''' </summary>
''' <remarks></remarks>
Public Class AgencyProgramLocations
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Typed indexer over the base collection. Reading an item of another type throws
    ''' InvalidCastException.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As AgencyProgramLocation
        Get
            Return CType(MyBase.Item(index), AgencyProgramLocation)
        End Get
        Set(ByVal Value As AgencyProgramLocation)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class

''' <summary>
''' Holds the AgencyProgramId and AgencyId keys of one row plus its create and modify audit
''' fields.
''' </summary>
Public Class AgencyProgramLocation
    Inherits DRALENIA.BPDS.BusinessObject


#Region " Member Variables "

    ' Holds full contents of row from the db
    Private mAgencyProgramId As Integer
    Private mAgencyId As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
#End Region

#Region " Properties "

    Public Property AgencyProgramId() As Integer
        Get
            Return mAgencyProgramId
        End Get
        Set(ByVal Value As Integer)
            mAgencyProgramId = Value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

#End Region

#Region " Methods "
    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overrides Sub InitObject()
        ' NOTE: FieldMappings only work if the member variables are named exactly
        '       like their corresponding field names, but they do not need to be
        '       listed in the same order.

        ' Define mappings between object members and fields
        FieldMappings = Mapping.AgencyProgramLocationMapping.GetMappings
        ' Populate the FieldValues property with the default values of the fields
        FieldValues.Load(FieldMappings)

        ' These defaults apply until mapped values are loaded into the members.
        mAgencyProgramId = 0
        mAgencyId = ""
        mCreateUserId = ""
        ' Nothing for a Date is Date.MinValue, so an unset date reads as that value.
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
