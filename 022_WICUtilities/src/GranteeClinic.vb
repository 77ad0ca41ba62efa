' Business object for a row pairing a grantee ID with an agency ID, plus create and modify audit
' fields. Construction calls InitObject, which loads the column mappings from GranteeClinicMapping
' into the base class's field values and resets every member to its default.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports System

Public Class GranteeClinic
    Inherits BusinessObject

#Region "Private Member Variables"
    Private mGranteeID As Integer
    Private mAgencyID As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
#End Region

#Region "Public Properties"
    Public Property GranteeID() As Integer
        Get
            Return mGranteeID
        End Get
        Set(ByVal Value As Integer)
            mGranteeID = Value
        End Set
    End Property

    Public Property AgencyID() As String
        Get
            Return mAgencyID
        End Get
        Set(ByVal Value As String)
            mAgencyID = Value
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

#Region "Constructors"
    Public Sub New()
        MyBase.New()
        InitObject()
    End Sub
#End Region

#Region "Overrides"
    ''' <summary>
    ''' Runs from the constructor; FieldMappings must be assigned before FieldValues.Load, which is
    ''' given them.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = Utilities.Mapping.GranteeClinicMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mGranteeID = 0
        ' CStr(0) sets AgencyID to the string "0", not an empty string.
        mAgencyID = CStr(0)
        mCreateUserId = ""
        ' Nothing for a Date is its default, 1/1/0001 00:00:00.
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

    ''' <summary>
    ''' Verify is empty, so no field checks run for this object.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
