' Holds a clinic's opening hours for one date as typed fields on the BusinessObject base, with the
' start and end kept as strings. StartTimeAsInt and EndTimeAsInt turn those strings into integers
' so hours can be compared numerically. Unlike the other calendar objects, the constructor calls
' InitObject itself right after MyBase.New. That call attaches the BusinessHourMapping mappings,
' loads FieldValues from them and clears every field. Verify is empty, so the start may follow the
' end and the strings are never checked.
Option Strict On
Option Explicit On
Imports WIC.Calendar.Mapping
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Calendar

    ''' <summary>
    ''' Opening hours of a clinic on a date. Start and end are HHMM strings, so "0830" means 8:30.
    ''' </summary>
    Public Class BusinessHour
        Inherits BusinessObject
        ''' <summary>
        ''' These constants spell the AgencyId, ClinicId and BusinessDate property names for code
        ''' that refers to them by string; each must change with its property.
        ''' </summary>
        Public Const AgencyIdPropertyName As String = "AgencyId"
        Public Const ClinicIdPropertyName As String = "ClinicId"
        Public Const BusinessDatePropertyName As String = "BusinessDate"

        Private mAgencyId As String
        Private mClinicId As String
        ''' <summary>
        ''' Stores a full Date; nothing here removes a time-of-day part, so two values for the same
        ''' day can differ.
        ''' </summary>
        Private mBusinessDate As Date
        Private mStartTime As String
        Private mEndTime As String
        Private mCreateUserId As String
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date


        Public Property AgencyId() As String
            Get
                Return mAgencyId
            End Get
            Set(ByVal Value As String)
                mAgencyId = Value
            End Set
        End Property

        Public Property ClinicId() As String
            Get
                Return mClinicId
            End Get
            Set(ByVal Value As String)
                mClinicId = Value
            End Set
        End Property

        Public Property BusinessDate() As Date
            Get
                Return mBusinessDate
            End Get
            Set(ByVal Value As Date)
                mBusinessDate = Value
            End Set
        End Property

        Public Property StartTime() As String
            Get
                Return mStartTime
            End Get
            Set(ByVal Value As String)
                mStartTime = Value
            End Set
        End Property

        Public Property EndTime() As String
            Get
                Return mEndTime
            End Get
            Set(ByVal Value As String)
                mEndTime = Value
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

        ''' <summary>
        ''' Parses the HHMM string, so "0830" gives 830 and times compare as plain integers. The
        ''' empty default, or any non-digit text, throws FormatException.
        ''' </summary>
        Public ReadOnly Property StartTimeAsInt() As Integer
            Get
                Return Int32.Parse(mStartTime)
            End Get
        End Property

        ''' <summary>
        ''' Parses the same way as StartTimeAsInt. For example, "1730" gives 1730, so with a start
        ''' of "0830" a time t lies inside the hours when 830 &lt;= t &lt;= 1730, provided both
        ''' strings use four digits with leading zeros. Minutes are not range-checked, so "0875"
        ''' parses to 875. A value of Nothing makes Int32.Parse throw ArgumentNullException rather
        ''' than FormatException.
        ''' </summary>
        Public ReadOnly Property EndTimeAsInt() As Integer
            Get
                Return Int32.Parse(mEndTime)
            End Get
        End Property

        ''' <summary>
        ''' Calls InitObject explicitly after the base constructor so the mappings and defaults are
        ''' ready.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            InitObject()
        End Sub

        ''' <summary>
        ''' The times start as "", so the AsInt properties throw until real times are set.
        ''' </summary>
        Protected Overrides Sub InitObject()
            ' Mappings come first because FieldValues.Load reads FieldMappings on the next line.
            MyBase.FieldMappings = BusinessHourMapping.GetMappings
            MyBase.FieldValues.Load(MyBase.FieldMappings)
            mAgencyId = ""
            mClinicId = ""
            mBusinessDate = Nothing
            mStartTime = ""
            mEndTime = ""
            mCreateUserId = ""
            mCreateDate = Nothing
            mModifyUserId = ""
            mModifyDate = Nothing
        End Sub

        Public Overrides Sub Verify()
        End Sub
    End Class
End Namespace
