' Holds one row of group-class roster data: schedule id, agency and clinic ids, class date and two
' time strings, topic, resource name, language, duration and seat counts. Each value sits in a
' private backing field behind a plain property. The constructor runs InitObject, which attaches
' the GroupClassRosterListItemMapping field set and loads field values from it. It then resets
' strings to "", numbers to 0 and the date to Date.MinValue. GroupClassRosterListItems returns
' these objects by index.
#Region " Imports "

Imports WIC.Calendar.Mapping

#End Region

Namespace WIC.Calendar

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     Data for populating the GroupClassRoster
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Public Class GroupClassRosterListItem
        Inherits DRALENIA.BPDS.BusinessObject

#Region " Member Variables "

#End Region

#Region " Public Properties "

        Public Property ClassScheduleId() As Integer
            Get
                Return mClassScheduleId
            End Get
            Set(ByVal Value As Integer)
                mClassScheduleId = Value
            End Set
        End Property
        Private mClassScheduleId As Integer

        Public Property AgencyId() As String
            Get
                Return mAgencyId
            End Get
            Set(ByVal Value As String)
                mAgencyId = Value
            End Set
        End Property
        Private mAgencyId As String

        Public Property ClinicId() As String
            Get
                Return mClinicId
            End Get
            Set(ByVal Value As String)
                mClinicId = Value
            End Set
        End Property
        Private mClinicId As String

        Public Property ClassDate() As Date
            Get
                Return mClassDate
            End Get
            Set(ByVal Value As Date)
                mClassDate = Value
            End Set
        End Property
        Private mClassDate As Date

        Public Property ClassTime() As String
            Get
                Return mClassTime
            End Get
            Set(ByVal Value As String)
                mClassTime = Value
            End Set
        End Property
        Private mClassTime As String


        Public Property ClassTopic() As String
            Get
                Return mClassTopic
            End Get
            Set(ByVal value As String)
                mClassTopic = value
            End Set
        End Property
        Private mClassTopic As String

        Public Property ResourceName() As String
            Get
                Return mResourceName
            End Get
            Set(ByVal value As String)
                mResourceName = value
            End Set
        End Property
        Private mResourceName As String

        Public Property Language() As String
            Get
                Return mLanguage
            End Get
            Set(ByVal Value As String)
                mLanguage = Value
            End Set
        End Property
        Private mLanguage As String

        Public Property Duration() As Integer
            Get
                Return mDuration
            End Get
            Set(ByVal Value As Integer)
                mDuration = Value
            End Set
        End Property
        Private mDuration As Integer

        ''' <summary>
        ''' Separate from ClassTime. Neither is set from the other anywhere in this class, so both
        ''' must be filled on their own.
        ''' </summary>
        Public Property Time() As String
            Get
                Return mTime
            End Get
            Set(ByVal Value As String)
                mTime = Value
            End Set
        End Property
        Private mTime As String

        ''' <summary>
        ''' SeatAvailable and SeatsFilled are independent integers. The class neither derives one
        ''' from the other nor compares them, so a row with 20 available and 25 filled is kept
        ''' exactly as given.
        ''' </summary>
        Public Property SeatAvailable() As Integer
            Get
                Return mSeatAvailable
            End Get
            Set(ByVal Value As Integer)
                mSeatAvailable = Value
            End Set
        End Property
        Private mSeatAvailable As Integer

        Public Property SeatsFilled() As Integer
            Get
                Return mSeatsFilled
            End Get
            Set(ByVal Value As Integer)
                mSeatsFilled = Value
            End Set
        End Property
        Private mSeatsFilled As Integer


#End Region

#Region " Constructors "

        Public Sub New()
            InitObject()
        End Sub

#End Region

        ''' <summary>
        ''' FieldMappings is set first because fieldValues.Load is given that same set. After the
        ''' resets, an unpopulated row shows ClassScheduleId 0, Duration 0, both seat counts 0,
        ''' ClassDate Date.MinValue and "" for every string, never Nothing.
        ''' </summary>
        Protected Overrides Sub InitObject()
            MyBase.FieldMappings = GroupClassRosterListItemMapping.GetMappings
            fieldValues.Load(MyBase.FieldMappings)
            mClassScheduleId = 0
            mAgencyId = ""
            mClinicId = ""
            mClassDate = Date.MinValue
            mClassTime = ""
            mTime = ""
            mClassTopic = ""
            mResourceName = ""
            mLanguage = ""
            mDuration = 0
            mSeatAvailable = 0
            mSeatsFilled = 0
        End Sub

#Region " Methods "

        ''' <summary>
        ''' No validation is done here. The method returns immediately, so any property values are
        ''' accepted.
        ''' </summary>
        Public Overrides Sub Verify()
            Return
        End Sub

#End Region

    End Class

End Namespace
