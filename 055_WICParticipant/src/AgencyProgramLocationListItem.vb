' Describes an agency's program entry for lists, extending ReferralProgram with a state program
' id, agency id, sort value and active flag, and a typed collection holding such entries. The
' constructor runs InitObject itself, which loads AgencyProgramMapping into FieldValues and resets
' the added members.
Imports System.Data.SqlClient
Imports DRALENIA.BPDS.Base
Imports WIC.Common.SPHelper
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataMapping

Public Class AgencyProgramLocationListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As AgencyProgramLocationListItem
        Get
            Return CType(MyBase.Item(index), AgencyProgramLocationListItem)
        End Get
        Set(ByVal Value As AgencyProgramLocationListItem)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class

''' <summary>
''' InitObject loads AgencyProgramMapping, the same mapping AgencyProgram uses, while this class
''' also carries AgencyId.
''' </summary>
Public Class AgencyProgramLocationListItem
    Inherits ReferralProgram

#Region " Member Variables "

    ' Holds full contents of row from the db
    Private mStateProgramId As Integer
    Private mAgencyId As String
    Private mSortValue As Integer
    Private mIsActive As Boolean

#End Region

#Region "Property Procedures"

    Public Property StateProgramId() As Integer
        Get
            StateProgramId = mStateProgramId
        End Get
        Set(ByVal Value As Integer)
            mStateProgramId = Value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            AgencyId = mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public Property SortValue() As Integer
        Get
            SortValue = mSortValue
        End Get
        Set(ByVal Value As Integer)
            mSortValue = Value
        End Set
    End Property

    Public Overloads Property IsActive() As Boolean
        Get
            IsActive = mIsActive
        End Get
        Set(ByVal Value As Boolean)
            mIsActive = Value
        End Set
    End Property

#End Region

#Region "Methods"
    Public Sub New()
        ' InitObject is called explicitly, so the mapping and default values are in place as soon
        ' as New returns.
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' Define mappings between object members and fields
        FieldMappings = Mapping.AgencyProgramMapping.GetMappings
        ' Populate the FieldValues property with the default values of the fields
        FieldValues.Load(FieldMappings)

        mStateProgramId = 0
        mSortValue = 0
        mIsActive = False
    End Sub


    Public Overrides Sub Verify()

    End Sub
#End Region
End Class
