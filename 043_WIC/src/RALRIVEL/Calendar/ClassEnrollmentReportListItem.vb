' Holds one row of a class enrollment report. It covers grantee, agency and service site; the
' class schedule with its date, time, duration, resource, topic, language, start and end; and the
' enrolled participant's ids, names, status and two telephones. Three read-only properties format
' values for display through WIC.Common.Utilities: FullName from first and last name, and
' FormattedTelephone1 and FormattedTelephone2 from the raw numbers. InitObject runs the base
' initialization, assigns ClassEnrollmentReportListItemMapping, and resets the fields to empty
' strings, zero or Date.MinValue. Verify adds no checks.
Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports RALRIVEL.Calendar.Mapping

Namespace WIC.Calendar

	Public Class ClassEnrollmentReportListItem : Inherits BusinessObject


		#Region "Public Properties"

		Private mGranteeId As String
		Public Property GranteeId() As String
			Get
				Return mGranteeId
			End Get
			Set(ByVal Value As String)
				mGranteeId = Value
			End Set
		End Property

		Private mGranteeName As String
		Public Property GranteeName() As String
			Get
				Return mGranteeName
			End Get
			Set(ByVal Value As String)
				mGranteeName = Value
			End Set
		End Property

		Private mAgencyId As String
		Public Property AgencyId() As String
			Get
				Return mAgencyId
			End Get
			Set(ByVal Value As String)
				mAgencyId = Value
			End Set
		End Property

		Private mAgencyName As String
		Public Property AgencyName() As String
			Get
				Return mAgencyName
			End Get
			Set(ByVal Value As String)
				mAgencyName = Value
			End Set
		End Property

		Private mServiceSiteId As String
		Public Property ServiceSiteId() As String
			Get
				Return mServiceSiteId
			End Get
			Set(ByVal Value As String)
				mServiceSiteId = Value
			End Set
		End Property

		Private mServiceSiteName As String
		Public Property ServiceSiteName() As String
			Get
				Return mServiceSiteName
			End Get
			Set(ByVal Value As String)
				mServiceSiteName = Value
			End Set
		End Property

		Private mClassScheduleId As Int32
		Public Property ClassScheduleId() As Int32
			Get
				Return mClassScheduleId
			End Get
			Set(ByVal Value As Int32)
				mClassScheduleId = Value
			End Set
		End Property

		''' <summary>
		''' ClassDate, ClassStart and ClassEnd are separate fields; none is derived from another or
		''' from ClassTime and ClassDuration, so they must be kept consistent by whoever sets them.
		''' </summary>
		Private mClassDate As Date = Date.MinValue
		Public Property ClassDate() As Date
			Get
				Return mClassDate
			End Get
			Set(ByVal Value As Date)
				mClassDate = Value
			End Set
		End Property

		Private mClassTime As String
		Public Property ClassTime() As String
			Get
				Return mClassTime
			End Get
			Set(ByVal Value As String)
				mClassTime = Value
			End Set
		End Property

		''' <summary>
		''' ClassDuration is a bare Int32 that starts at 0; no unit or range is applied in this
		''' class.
		''' </summary>
		Private mClassDuration As Int32
		Public Property ClassDuration() As Int32
			Get
				Return mClassDuration
			End Get
			Set(ByVal Value As Int32)
				mClassDuration = Value
			End Set
		End Property

		Private mClassResource As String
		Public Property ClassResource() As String
			Get
				Return mClassResource
			End Get
			Set(ByVal Value As String)
				mClassResource = Value
			End Set
		End Property

		Private mClassTopic As String
		Public Property ClassTopic() As String
			Get
				Return mClassTopic
			End Get
			Set(ByVal Value As String)
				mClassTopic = Value
			End Set
		End Property

		Private mClassLanguage As String
		Public Property ClassLanguage() As String
			Get
				Return mClassLanguage
			End Get
			Set(ByVal Value As String)
				mClassLanguage = Value
			End Set
		End Property

		Private mHouseHoldId As String
		Public Property HouseHoldId() As String
			Get
				Return mHouseHoldId
			End Get
			Set(ByVal Value As String)
				mHouseHoldId = Value
			End Set
		End Property

		Private mStateWicId As String
		Public Property StateWicId() As String
			Get
				Return mStateWicId
			End Get
			Set(ByVal Value As String)
				mStateWicId = Value
			End Set
		End Property

		Private mLastName As String
		Public Property LastName() As String
			Get
				Return mLastName
			End Get
			Set(ByVal Value As String)
				mLastName = Value
			End Set
		End Property

		Private mFirstName As String
		Public Property FirstName() As String
			Get
				Return mFirstName
			End Get
			Set(ByVal Value As String)
				mFirstName = Value
			End Set
		End Property

		''' <summary>
		''' MiddleName is stored, but FullName does not read it.
		''' </summary>
		Private mMiddleName As String
		Public Property MiddleName() As String
			Get
				Return mMiddleName
			End Get
			Set(ByVal Value As String)
				mMiddleName = Value
			End Set
		End Property

		Private mWicStatus As String
		Public Property WicStatus() As String
			Get
				Return mWicStatus
			End Get
			Set(ByVal Value As String)
				mWicStatus = Value
			End Set
		End Property

		Private mTelephone1 As String
		Public Property Telephone1() As String
			Get
				Return mTelephone1
			End Get
			Set(ByVal Value As String)
				mTelephone1 = Value
			End Set
		End Property

		Private mTelephone2 As String
		Public Property Telephone2() As String
			Get
				Return mTelephone2
			End Get
			Set(ByVal Value As String)
				mTelephone2 = Value
			End Set
        End Property


        ''' <summary>
        ''' Passes Nothing as the middle argument, so the result is built from FirstName and
        ''' LastName only. The layout of the name is left to FormatPersonName.
        ''' </summary>
        Public ReadOnly Property FullName() As String
            Get
                Return WIC.Common.Utilities.FormatPersonName(FirstName, Nothing, LastName)
            End Get
        End Property
        ''' <summary>
        ''' Concatenating with String.Empty turns a Nothing Telephone1 into "", so FormatPhone
        ''' always receives a string.
        ''' </summary>
        Public ReadOnly Property FormattedTelephone1() As String
            Get
                Return WIC.Common.Utilities.FormatPhone(String.Empty + Telephone1)
            End Get
        End Property

        ''' <summary>
        ''' Same as FormattedTelephone1, applied to Telephone2.
        ''' </summary>
        Public ReadOnly Property FormattedTelephone2() As String
            Get
                Return WIC.Common.Utilities.FormatPhone(String.Empty + Telephone2)
            End Get
        End Property


        ''' <summary>
        ''' ClassStart and ClassEnd default to Date.MinValue, which marks a start or end that has
        ''' not been set.
        ''' </summary>
        Private mClassStart As Date = Date.MinValue
        Public Property ClassStart() As Date
            Get
                Return mClassStart
            End Get
            Set(ByVal Value As Date)
                mClassStart = Value
            End Set
        End Property


        Private mClassEnd As Date = Date.MinValue
        Public Property ClassEnd() As Date
            Get
                Return mClassEnd
            End Get
            Set(ByVal Value As Date)
                mClassEnd = Value
            End Set
        End Property


#End Region


		#Region "Constructor"

		''' <summary>
		''' Runs only the base constructor; this class's own code does not call InitObject.
		''' </summary>
		Public Sub New()
			MyBase.New()

		End Sub

		#End Region


		#Region "Initialization of Local Fields and Property Bag"


		''' <summary>
		''' Calls the base InitObject before assigning this class's mappings, so the mappings set
		''' here are the ones left in FieldMappings. The resets then use String.Empty for text, 0
		''' for numbers and Date.MinValue for dates.
		''' </summary>
		Protected Overrides Sub InitObject()
            MyBase.InitObject()

            FieldMappings = ClassEnrollmentReportListItemMapping.GetMappings

            mGranteeId = String.Empty
            mGranteeName = String.Empty
            mAgencyId = String.Empty
            mAgencyName = String.Empty
            mServiceSiteId = String.Empty
            mServiceSiteName = String.Empty
            mClassScheduleId = 0
            mClassDate = Date.MinValue
            mClassTime = String.Empty
            mClassDuration = 0
            mClassResource = String.Empty
            mClassTopic = String.Empty
            mClassLanguage = String.Empty
            mHouseHoldId = String.Empty
            mStateWicId = String.Empty
            mLastName = String.Empty
            mFirstName = String.Empty
            mMiddleName = String.Empty
            mWicStatus = String.Empty
            mTelephone1 = String.Empty
            mTelephone2 = String.Empty
            mClassStart = Date.MinValue
            mClassEnd = Date.MinValue

		End Sub

#End Region

#Region "Public Miscellaneous Functions"


		''' <summary>
		''' Empty override: no validation.
		''' </summary>
		Public Overrides Sub Verify()

		End Sub

#End Region


#Region "Data Methods"


#End Region

	End Class


End Namespace
