' Defines the answer-navigation codes and two interview business objects. InterviewAgency links an
' interview to an agency with its status, age category and breastfeeding amount.
' InterviewAgencyEditPoint stores edit data keyed by agency and interview type.
' InterviewAgencyEditPointMapping tells the data layer how that object's properties map to table
' columns, including which fields are keys and which are set on insert or update.
' InterviewAgencyEditPoints is a serializable typed list of edit points.
Imports System
Imports DRALENIA
Imports DRALENIA.BPDS
Imports WIC.Participant.Mapping
Imports System.ServiceModel


''' <summary>
''' Holds string codes for what happens after an answer: move on, go back, or jump to a target. They
''' are strings, so comparisons with them are text comparisons.
''' </summary>
Public Class AnswerNextAction
    Public Shadows Const MoveNext As String = "1"
    Public Shadows Const MovePrevious As String = "2"
    Public Shadows Const JumpToTarget As String = "3"
End Class


#Region " InterviewAgency "
''' <summary>
''' InterviewAgency is a plain stored-value object. Its InitObject calls the base first, then
''' assigns InterviewAgencyMapping.
''' </summary>
<Serializable()> _
Public Class InterviewAgency
    Inherits BPDS.BusinessObject

#Region " Properties "
    Private mInterviewAgencyID As Integer
    Public Property InterviewAgencyID() As Integer
        Get
            Return mInterviewAgencyID
        End Get
        Set(ByVal Value As Integer)
            mInterviewAgencyID = Value
        End Set
    End Property

    Private mInterviewID As Integer
    Public Property InterviewID() As Integer
        Get
            Return mInterviewID
        End Get
        Set(ByVal Value As Integer)
            mInterviewID = Value
        End Set
    End Property

    Private mAgencyID As String
    Public Property AgencyID() As String
        Get
            Return mAgencyID
        End Get
        Set(ByVal Value As String)
            mAgencyID = Value
        End Set
    End Property

    Private mWICStatus As String
    Public Property WICStatus() As String
        Get
            Return mWICStatus
        End Get
        Set(ByVal Value As String)
            mWICStatus = Value
        End Set
    End Property

    Private mAgeCategoryID As String
    Public Property AgeCategoryID() As String
        Get
            Return mAgeCategoryID
        End Get
        Set(ByVal Value As String)
            mAgeCategoryID = Value
        End Set
    End Property

    ''' <summary>
    ''' The breastfeeding amount is kept as a string, so no numeric range is enforced here.
    ''' </summary>
    Private mAmountBreastfeeding As String
    Public Property AmountBreastfeeding() As String
        Get
            Return mAmountBreastfeeding
        End Get
        Set(ByVal Value As String)
            mAmountBreastfeeding = Value
        End Set
    End Property
    Private mCreateUserID As String
    Public Property CreateUserID() As String
        Get
            Return mCreateUserID
        End Get
        Set(ByVal Value As String)
            mCreateUserID = Value
        End Set
    End Property

    Private mCreateDate As Date
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property

    Private mModifyUserID As String
    Public Property ModifyUserID() As String
        Get
            Return mModifyUserID
        End Get
        Set(ByVal Value As String)
            mModifyUserID = Value
        End Set
    End Property

    Private mModifyDate As Date
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

#End Region

    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overrides Sub InitObject()
        ' The base InitObject runs before the mappings are assigned. Unlike the participant
        ' classes, this InitObject does not call FieldValues.Load.
        MyBase.InitObject()

        ' begin property group - Foreign Keys
        Me.FieldMappings = InterviewAgencyMapping.GetMappings()
        ' end property group - Foreign Keys

        ' begin property group - Primary Key
        mInterviewAgencyID = 0
        ' end property group - Primary Key

        ' begin properties
        mInterviewID = 0
        mAgencyID = String.Empty
        mWICStatus = String.Empty
        mAgeCategoryID = String.Empty
        mAmountBreastfeeding = String.Empty
        mCreateUserID = String.Empty
        mCreateDate = Nothing
        mModifyUserID = String.Empty
        mModifyDate = Nothing
        ' end properties

    End Sub

    Public Overrides Sub Verify()
    End Sub

End Class
#End Region


#Region " InterviewAgencyEditPoint "
''' <summary>
''' Edit data keyed by agency and interview type. The mapping class below marks those two fields as
''' keys.
''' </summary>
<Serializable()> _
Public Class InterviewAgencyEditPoint
    Inherits BPDS.BusinessObject

#Region " Properties "

    Private mAgencyID As String
    Public Property AgencyID() As String
        Get
            Return mAgencyID
        End Get
        Set(ByVal Value As String)
            mAgencyID = Value
        End Set
    End Property

    Private mInterviewType As String
    Public Property InterviewType() As String
        Get
            Return mInterviewType
        End Get
        Set(ByVal Value As String)
            mInterviewType = Value
        End Set
    End Property

    ''' <summary>
    ''' EditData has no length limit in its mapping, unlike the other string fields.
    ''' </summary>
    Private mEditData As String
    Public Property EditData() As String
        Get
            Return mEditData
        End Get
        Set(ByVal Value As String)
            mEditData = Value
        End Set
    End Property

    Private mCreateUserID As String
    Public Property CreateUserID() As String
        Get
            Return mCreateUserID
        End Get
        Set(ByVal Value As String)
            mCreateUserID = Value
        End Set
    End Property

    Private mCreateDate As Date
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property

    Private mModifyUserID As String
    Public Property ModifyUserID() As String
        Get
            Return mModifyUserID
        End Get
        Set(ByVal Value As String)
            mModifyUserID = Value
        End Set
    End Property

    Private mModifyDate As Date
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

#End Region

    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overrides Sub InitObject()
        ' Same order as InterviewAgency: the base InitObject first, then this class's own
        ' mappings, with no FieldValues.Load call.
        MyBase.InitObject()

        ' begin property group - Foreign Keys
        Me.FieldMappings = InterviewAgencyEditPointMapping.GetMappings()
        ' end property group - Foreign Keys

        ' begin property group - Primary Key
        mAgencyID = string.Empty
        mInterviewType = string.Empty
        ' end property group - Primary Key

        ' begin properties
        mEditData = string.Empty
        mCreateUserID = string.Empty
        mCreateDate = Nothing
        mModifyUserID = string.Empty
        mModifyDate = Nothing
        ' end properties

    End Sub

    Public Overrides Sub Verify()
    End Sub

End Class
#End Region

Namespace Mapping
''' <summary>
''' Describes the InterviewAgencyEditPoint table for the data layer. Each FieldMapping gives the
''' property name, column name, key flag, type name, data type, an optional length and an optional
''' field role.
''' </summary>
Public Class InterviewAgencyEditPointMapping
    Inherits BPDS.DataAccess.Base.MappingBase

    ''' <summary>
    ''' Shadows the base member, so the shared call InterviewAgencyEditPointMapping.GetMappings
    ''' resolves to this table's fields. Each call builds a new FieldMappings.
    ''' </summary>
    Public Shared Shadows Function GetMappings() As BPDS.DataAccess.FieldMappings

        Dim ohPaFields As New BPDS.DataAccess.FieldMappings
        With ohPaFields
            .TableName = "InterviewAgencyEditPoint"

            ' True here and on InterviewType marks the two key fields. Their lengths, 3 and 10,
            ' bound the stored strings.
            .Add(New BPDS.DataAccess.FieldMapping("AgencyID", "AgencyID", True, "String", BPDS.DataAccess.DataType.String, 3))
            .Add(New BPDS.DataAccess.FieldMapping("InterviewType", "InterviewType", True, "String", BPDS.DataAccess.DataType.String, 10))
            .Add(New BPDS.DataAccess.FieldMapping("EditData", "EditData", False, "String", BPDS.DataAccess.DataType.String))
            ' The user ids allow 20 characters. CreateUserID is marked Insertable and ModifyUserID
            ' Updatable, which separates what is written on insert from what is written on update.
            .Add(New BPDS.DataAccess.FieldMapping("CreateUserID", "CreateUserID", False, "String", BPDS.DataAccess.DataType.String, 20, BPDS.DataAccess.FieldMapping.FieldTypeEnum.Insertable))
            ' The date properties map to the differently named columns CreateDtTm and ModifyDtTm.
            ' They carry the DateCreated and DateModified roles with length 0.
            .Add(New BPDS.DataAccess.FieldMapping("CreateDate", "CreateDtTm", False, "Date", BPDS.DataAccess.DataType.Date, 0, BPDS.DataAccess.FieldMapping.FieldTypeEnum.DateCreated))
            .Add(New BPDS.DataAccess.FieldMapping("ModifyUserID", "ModifyUserID", False, "String", BPDS.DataAccess.DataType.String, 20, BPDS.DataAccess.FieldMapping.FieldTypeEnum.Updatable))
            .Add(New BPDS.DataAccess.FieldMapping("ModifyDate", "ModifyDtTm", False, "Date", BPDS.DataAccess.DataType.Date, 0, BPDS.DataAccess.FieldMapping.FieldTypeEnum.DateModified))

        End With
        Return ohPaFields

    End Function

End Class
End Namespace

#Region " InterviewAgencyEditPoints "
<Serializable()> _
Public Class InterviewAgencyEditPoints
    Inherits BPDS.BusinessObjectCollection

    ' Note: If you need to add functionality to handle collections then add them to this
    '       class, not the base class.

    Default Public Overridable Shadows Property Item(ByVal index As Integer) As InterviewAgencyEditPoint
        Get
            ' The indexer is Overridable as well as Shadows, so a subclass may replace it.
            ' DirectCast throws InvalidCastException for any element that is not an
            ' InterviewAgencyEditPoint.
            Return DirectCast(MyBase.Item(index), InterviewAgencyEditPoint)
        End Get
        Set(ByVal Value As InterviewAgencyEditPoint)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
#End Region
