' Models one event-log entry as a BusinessObject mapped through EventLogItemMapping: agency,
' service site, process code and description, free log text, and create and modify audit fields. A
' typed collection of entries and a set of process codes follow. InitObject loads the mappings
' into the field values and then resets every field, using empty strings for text, zero for the id
' and Date.MinValue for both dates. EventLogProcessEnum holds only constants and cannot be
' instantiated.
Imports DRALENIA.BPDS
Imports WIC.Common.Mapping

Namespace WIC.Common
    Public Class EventLogItem
        Inherits BusinessObject

#Region "Private member variables"

        ''' <summary>
        ''' Zero after InitObject.
        ''' </summary>
        Private mEventLogId As Integer
        Private mAgencyId As String
        Private mServiceSiteId As String
        Private mProcessCode As String
        Private mProcessDescription As String
        Private mLogText As String
        Private mCreateUserId As String
        ''' <summary>
        ''' Date.MinValue after InitObject; a Date cannot hold a null, so this is how an unset date
        ''' looks, and it compares equal to Nothing in VB.
        ''' </summary>
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date

#End Region

#Region "Public properties"

        Public Property EventLogId() As Integer
            Get
                Return mEventLogId
            End Get
            Set(ByVal Value As Integer)
                mEventLogId = Value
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

        Public Property ServiceSiteId() As String
            Get
                Return mServiceSiteId
            End Get
            Set(ByVal Value As String)
                mServiceSiteId = Value
            End Set
        End Property

        Public Property ProcessCode() As String
            Get
                Return mProcessCode
            End Get
            Set(ByVal Value As String)
                mProcessCode = Value
            End Set
        End Property

        Public Property ProcessDescription() As String
            Get
                Return mProcessDescription
            End Get
            Set(ByVal Value As String)
                mProcessDescription = Value
            End Set
        End Property

        Public Property LogText() As String
            Get
                Return mLogText
            End Get
            Set(ByVal Value As String)
                mLogText = Value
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

#Region "CTOR"

        Public Sub New()
        End Sub

#End Region

#Region "Private methods"

        ''' <summary>
        ''' Mappings are assigned before FieldValues.Load because Load reads them; the reset
        ''' afterwards leaves text fields empty rather than Nothing.
        ''' </summary>
        Protected Overrides Sub InitObject()

            Me.FieldMappings = EventLogItemMapping.GetMappings
            Me.FieldValues.Load(Me.FieldMappings)

            mEventLogId = 0
            mAgencyId = String.Empty
            mServiceSiteId = String.Empty
            mProcessCode = String.Empty
            mProcessDescription = String.Empty
            mLogText = String.Empty
            mCreateUserId = ""
            mCreateDate = Date.MinValue
            mModifyUserId = ""
            mModifyDate = Date.MinValue

        End Sub

#End Region

#Region "Public methods"

        Public Overrides Sub Verify()

            'Basic field validations have already been completed
            ' Add any object level business rules here...

        End Sub

#End Region

    End Class

    ''' <summary>
    ''' Adds only a typed indexer to BusinessObjectCollection.
    ''' </summary>
    Public Class EventLogItems
        Inherits BusinessObjectCollection

#Region "CTOR"

        Public Sub New()
        End Sub

#End Region

#Region "Public properties"

        ''' <summary>
        ''' Casts the base collection's item; anything other than an EventLogItem at that index
        ''' throws InvalidCastException.
        ''' </summary>
        Default Public Overloads Property Item(ByVal index As Integer) As EventLogItem
            Get
                Return CType(MyBase.Item(index), EventLogItem)
            End Get
            Set(ByVal Value As EventLogItem)
                MyBase.Item(index) = Value
            End Set
        End Property


#End Region


    End Class

    ''' <summary>
    ''' MustInherit stops anyone from creating an instance, which leaves only the constants. The 22
    ''' codes are single characters, "0" to "9" followed by "A" to "L", and they are compared as
    ''' strings.
    ''' </summary>
    Public MustInherit Class EventLogProcessEnum

        Public Const EndOfDay As String = "0"
        Public Const ScheduleSubsequentCertificationDueAppointments As String = "1"
        Public Const WorkWithOnsiteGroup As String = "2"
        Public Const QueueManager As String = "3"
        Public Const DefineBusinessDays As String = "4"
        Public Const DefineBusinessHours As String = "5"
        Public Const DefineAppointmentAvailabilitySlots As String = "6"
        Public Const DefineGroupEducationClasses As String = "7"
        Public Const CopyScheduleToAnotherClinic As String = "8"
        Public Const ReplicateDaysToNewDay As String = "9"
        Public Const UndefineBusinessDays As String = "A"
        Public Const RescheduleBlockOfAppointments As String = "B"
        Public Const CreateSatelliteServer As String = "C"
        Public Const SynchronizeSatelliteServer As String = "D"
        Public Const ReviewCertificationForErrors As String = "E"
        Public Const ClearClassSchedules As String = "F"
        Public Const ClearResourceSchedules As String = "G"
        Public Const DefineResourceSchedules As String = "H"
        Public Const ReplicateResource As String = "I"
        ''' <summary>
        ''' The last three codes, "J", "K" and "L", all cover batch issuing, two of them with
        ''' voiding.
        ''' </summary>
        Public Const BatchIssue As String = "J"
        Public Const BatchIssueVoidAndReprint As String = "K"
        Public Const BatchIssueVoid As String = "L"

    End Class

End Namespace
