' Holds one education-topic record as plain read/write properties over private fields, on top of
' the BusinessObject base. InitObject first binds the object to the column mappings from
' EducationTopicMapping and loads them into FieldValues, then resets the fields to their defaults.
' Setters store values as given, so no property checks ranges or keeps related fields consistent.
' Verify adds nothing of its own.
Imports WIC.Participant.Mapping
''' <summary>
''' A catalog entry for an education topic, tied to a contact method, a contact type and a WIC
''' status.
''' </summary>
Public Class EducationTopic
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Member Variables "

	''' <summary>
	''' Stays 0 after InitObject until a caller assigns a real code.
	''' </summary>
	Private mTopicCode As Integer
	''' <summary>
	''' The three code fields and the WicStatus code are strings that InitObject resets to "" rather
	''' than Nothing.
	''' </summary>
	Private mMethodCode As String
	Private mTypeCode As String
	Private mDescription As String
	Private mIsInitiallySelected As Boolean
	Private mWicStatus As String
	Private mCreateUserId As String
	Private mCreateDate As DateTime
	Private mModifyUserId As String
	Private mModifyDate As DateTime
    Private mIsActive As Boolean
    ''' <summary>
    ''' These description fields are stored separately from their codes, and nothing in this class
    ''' keeps the two in step, so changing MethodCode leaves MethodDescription unchanged.
    ''' </summary>
    Private mMethodDescription As String
    Private mTypeDescription As String
    Private mWicStatusDescription As String
    ''' <summary>
    ''' Any integer is accepted here, including zero or negative values.
    ''' </summary>
    Private mClassReminderInterval As Integer
#End Region

#Region " Properties "

	Public Property TopicCode() As Integer
		Get
			Return mTopicCode
		End Get
		Set(ByVal value As Integer)
			mTopicCode = value
		End Set
	End Property

	Public Property MethodCode() As String
		Get
			Return mMethodCode
		End Get
		Set(ByVal value As String)
			mMethodCode = value
		End Set
	End Property

	Public Property TypeCode() As String
		Get
			Return mTypeCode
		End Get
		Set(ByVal value As String)
			mTypeCode = value
		End Set
	End Property

	Public Property Description() As String
		Get
			Return mDescription
		End Get
		Set(ByVal value As String)
			mDescription = value
		End Set
	End Property

	Public Property IsInitiallySelected() As Boolean
		Get
			Return mIsInitiallySelected
		End Get
		Set(ByVal value As Boolean)
			mIsInitiallySelected = value
		End Set
	End Property

	Public Property WicStatus() As String
		Get
			Return mWicStatus
		End Get
		Set(ByVal value As String)
			mWicStatus = value
		End Set
    End Property


    Public Property IsActive() As Boolean
        Get
            Return mIsActive
        End Get
        Set(ByVal value As Boolean)
            mIsActive = value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As DateTime)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As DateTime)
            mModifyDate = value
        End Set
    End Property

    Public Property MethodDescription() As String
        Get
            Return mMethodDescription
        End Get
        Set(ByVal value As String)
            mMethodDescription = value
        End Set
    End Property


    Public Property TypeDescription() As String
        Get
            Return mTypeDescription
        End Get
        Set(ByVal value As String)
            mTypeDescription = value
        End Set
    End Property

    Public Property WicStatusDescription() As String
        Get
            Return mWicStatusDescription
        End Get
        Set(ByVal value As String)
            mWicStatusDescription = value
        End Set
    End Property

    ''' <summary>
    ''' The setter does no range check, so a value such as -1 is stored as is.
    ''' </summary>
    Public Property ClassReminderInterval() As Integer
        Get
            Return mClassReminderInterval
        End Get
        Set(ByVal value As Integer)
            mClassReminderInterval = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' This constructor does not call InitObject itself.
    ''' </summary>
    Public Sub New()

    End Sub

#Region " Object Initialization "

    ''' <summary>
    ''' The three description fields are not reset here and keep whatever value they had.
    ''' ClassReminderInterval is the only field given a non-zero default.
    ''' </summary>
    Protected Overrides Sub InitObject()

        ' FieldMappings must be assigned before the next line, because Load reads FieldMappings;
        ' in the other order FieldValues would be loaded from whatever mappings the object held
        ' before.
        Me.FieldMappings = EducationTopicMapping.GetMappings
        Me.FieldValues.Load(FieldMappings)

        ' The defaults below apply in the order shown and overwrite any values the properties
        ' held, except for the three description fields.
        Me.mTopicCode = 0
        Me.mMethodCode = ""
        Me.mTypeCode = ""
        Me.mDescription = ""
        Me.mIsInitiallySelected = False
        Me.mWicStatus = ""
        Me.mIsActive = False
        Me.mCreateUserId = ""
        ' DateTime.MinValue is also what an unassigned DateTime field already holds, so the create
        ' and modify dates read the same before and after InitObject.
        Me.mCreateDate = DateTime.MinValue
        Me.mModifyUserId = ""
        Me.mModifyDate = DateTime.MinValue
        ' An object reset here reports 7 for ClassReminderInterval until a caller sets another
        ' value.
        Me.mClassReminderInterval = 7
    End Sub

#End Region

    ''' <summary>
    ''' This adds no rules and does not clear BrokenRules, so any rules already present stay.
    ''' </summary>
    Public Overrides Sub Verify()
        ' Return only ends the Sub, so no field here is checked; an empty Description or a zero
        ' TopicCode raises no rule.
        Return
    End Sub



End Class
