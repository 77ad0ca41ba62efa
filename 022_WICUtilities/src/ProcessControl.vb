' Holds one process control record. It stores month-end dates (next, current, prior, close and
' calendar), start and stop dates of the current quarter, half year and year on calendar, federal
' and state bases, several Decimal month and year values, an archive date and audit fields.
' Read/write properties pass straight to backing fields, while read-only properties derive text or
' year numbers from those dates on each read. InitObject loads mappings from ProcessControlMapping
' and resets every field, but the constructor does not call it. A plain New therefore leaves
' fields at their type defaults unless InitObject is run. ProcessControls returns these records by
' index.
Imports DRALENIA.BPDS.Base
Imports WIC.Common
Public Class ProcessControl
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Private Variables"

    ''' <summary>
    ''' Decimal key; InitObject sets it to 0.
    ''' </summary>
    Private mProcessControlId As Decimal
    ''' <summary>
    ''' The next, current, prior and close month-end dates feed the four YYYYMM properties below;
    ''' CalendarMonthEndDate has no derived form here.
    ''' </summary>
    Private mNextMonthEndDate As DateTime
    Private mCurrentMonthEndDate As DateTime
    Private mPriorMonthEndDate As DateTime
    Private mCloseMonthEndDate As DateTime
    Private mCalendarMonthEndDate As DateTime
    ''' <summary>
    ''' Calendar-based quarter, half-year and year bounds; only CalendarCurrentYearStopDate is read
    ''' by a derived property, CalendarYear.
    ''' </summary>
    Private mCalendarCurrentQtrStartDate As DateTime
    Private mCalendarCurrentQtrStopDate As DateTime
    Private mCalendarCurrentHalfYearStartDate As DateTime
    Private mCalendarCurrentHalfyearStopDate As DateTime
    Private mCalendarCurrentYearStartDate As DateTime
    Private mCalendarCurrentYearStopDate As DateTime
    ''' <summary>
    ''' Federal bounds: FederalCurrentYearStartDate feeds FederalStartMMDD and FederalStartCCYYMM,
    ''' and FederalCurrentYearStopDate feeds FederalStopMMDD and FederalYear.
    ''' </summary>
    Private mFederalCurrentQtrStartDate As DateTime
    Private mFederalCurrentQtrStopDate As DateTime
    Private mFederalCurrentHalfYearStartDate As DateTime
    Private mFedCurrentHalfyearStopDate As DateTime
    Private mFederalCurrentYearStartDate As DateTime
    Private mFederalCurrentYearStopDate As DateTime
    ''' <summary>
    ''' State bounds: StateStartMMDD reads the year start and StateYear reads the year stop.
    ''' </summary>
    Private mStateCurrentQtrStartDate As DateTime
    Private mStateCurrentQtrStopDate As DateTime
    Private mStateCurrentHalfYearStartDate As DateTime
    Private mStateCurrentHalfYearStopDate As DateTime
    Private mStateCurrentYearStartDate As DateTime
    Private mStateCurrentYearStopDate As DateTime
    ''' <summary>
    ''' Decimal values with no derived form in this class; InitObject sets each to 0.
    ''' </summary>
    Private mFMRptStartMonth As Decimal
    Private mFMRptEndMonth As Decimal
    Private mFMIssStartMonth As Decimal
    Private mFMIssEndMonth As Decimal
    Private mFMYear As Decimal
    Private mFIArchiveDate As DateTime
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

#End Region

#Region "Public Properties"

    Public Property ProcessControlId() As Decimal
        Get
            Return mProcessControlId
        End Get
        Set(ByVal value As Decimal)
            mProcessControlId = value
        End Set
    End Property

    ''' <summary>
    ''' Plain pass-through; a new value shows up in NextMonthEndDateYYYYMM on its next read, since
    ''' that property is not cached.
    ''' </summary>
    Public Property NextMonthEndDate() As DateTime
        Get
            Return mNextMonthEndDate
        End Get
        Set(ByVal value As DateTime)
            mNextMonthEndDate = value
        End Set
    End Property

    Public Property CurrentMonthEndDate() As DateTime
        Get
            Return mCurrentMonthEndDate
        End Get
        Set(ByVal value As DateTime)
            mCurrentMonthEndDate = value
        End Set
    End Property

    Public Property PriorMonthEndDate() As DateTime
        Get
            Return mPriorMonthEndDate
        End Get
        Set(ByVal value As DateTime)
            mPriorMonthEndDate = value
        End Set
    End Property

    Public Property CloseMonthEndDate() As DateTime
        Get
            Return mCloseMonthEndDate
        End Get
        Set(ByVal value As DateTime)
            mCloseMonthEndDate = value
        End Set
    End Property

    Public Property CalendarMonthEndDate() As DateTime
        Get
            Return mCalendarMonthEndDate
        End Get
        Set(ByVal value As DateTime)
            mCalendarMonthEndDate = value
        End Set
    End Property

    Public Property CalendarCurrentQtrStartDate() As DateTime
        Get
            Return mCalendarCurrentQtrStartDate
        End Get
        Set(ByVal value As DateTime)
            mCalendarCurrentQtrStartDate = value
        End Set
    End Property

    Public Property CalendarCurrentQtrStopDate() As DateTime
        Get
            Return mCalendarCurrentQtrStopDate
        End Get
        Set(ByVal value As DateTime)
            mCalendarCurrentQtrStopDate = value
        End Set
    End Property

    Public Property CalendarCurrentHalfYearStartDate() As DateTime
        Get
            Return mCalendarCurrentHalfYearStartDate
        End Get
        Set(ByVal value As DateTime)
            mCalendarCurrentHalfYearStartDate = value
        End Set
    End Property

    Public Property CalendarCurrentHalfyearStopDate() As DateTime
        Get
            Return mCalendarCurrentHalfyearStopDate
        End Get
        Set(ByVal value As DateTime)
            mCalendarCurrentHalfyearStopDate = value
        End Set
    End Property

    Public Property CalendarCurrentYearStartDate() As DateTime
        Get
            Return mCalendarCurrentYearStartDate
        End Get
        Set(ByVal value As DateTime)
            mCalendarCurrentYearStartDate = value
        End Set
    End Property

    Public Property CalendarCurrentYearStopDate() As DateTime
        Get
            Return mCalendarCurrentYearStopDate
        End Get
        Set(ByVal value As DateTime)
            mCalendarCurrentYearStopDate = value
        End Set
    End Property

    Public Property FederalCurrentQtrStartDate() As DateTime
        Get
            Return mFederalCurrentQtrStartDate
        End Get
        Set(ByVal value As DateTime)
            mFederalCurrentQtrStartDate = value
        End Set
    End Property

    Public Property FederalCurrentQtrStopDate() As DateTime
        Get
            Return mFederalCurrentQtrStopDate
        End Get
        Set(ByVal value As DateTime)
            mFederalCurrentQtrStopDate = value
        End Set
    End Property

    Public Property FederalCurrentHalfYearStartDate() As DateTime
        Get
            Return mFederalCurrentHalfYearStartDate
        End Get
        Set(ByVal value As DateTime)
            mFederalCurrentHalfYearStartDate = value
        End Set
    End Property

    Public Property FedCurrentHalfyearStopDate() As DateTime
        Get
            Return mFedCurrentHalfyearStopDate
        End Get
        Set(ByVal value As DateTime)
            mFedCurrentHalfyearStopDate = value
        End Set
    End Property

    Public Property FederalCurrentYearStartDate() As DateTime
        Get
            Return mFederalCurrentYearStartDate
        End Get
        Set(ByVal value As DateTime)
            mFederalCurrentYearStartDate = value
        End Set
    End Property

    Public Property FederalCurrentYearStopDate() As DateTime
        Get
            Return mFederalCurrentYearStopDate
        End Get
        Set(ByVal value As DateTime)
            mFederalCurrentYearStopDate = value
        End Set
    End Property

    Public Property StateCurrentQtrStartDate() As DateTime
        Get
            Return mStateCurrentQtrStartDate
        End Get
        Set(ByVal value As DateTime)
            mStateCurrentQtrStartDate = value
        End Set
    End Property

    Public Property StateCurrentQtrStopDate() As DateTime
        Get
            Return mStateCurrentQtrStopDate
        End Get
        Set(ByVal value As DateTime)
            mStateCurrentQtrStopDate = value
        End Set
    End Property

    Public Property StateCurrentHalfYearStartDate() As DateTime
        Get
            Return mStateCurrentHalfYearStartDate
        End Get
        Set(ByVal value As DateTime)
            mStateCurrentHalfYearStartDate = value
        End Set
    End Property

    Public Property StateCurrentHalfYearStopDate() As DateTime
        Get
            Return mStateCurrentHalfYearStopDate
        End Get
        Set(ByVal value As DateTime)
            mStateCurrentHalfYearStopDate = value
        End Set
    End Property

    Public Property StateCurrentYearStartDate() As DateTime
        Get
            Return mStateCurrentYearStartDate
        End Get
        Set(ByVal value As DateTime)
            mStateCurrentYearStartDate = value
        End Set
    End Property

    Public Property StateCurrentYearStopDate() As DateTime
        Get
            Return mStateCurrentYearStopDate
        End Get
        Set(ByVal value As DateTime)
            mStateCurrentYearStopDate = value
        End Set
    End Property

    Public Property FMRptStartMonth() As Decimal
        Get
            Return mFMRptStartMonth
        End Get
        Set(ByVal value As Decimal)
            mFMRptStartMonth = value
        End Set
    End Property

    Public Property FMRptEndMonth() As Decimal
        Get
            Return mFMRptEndMonth
        End Get
        Set(ByVal value As Decimal)
            mFMRptEndMonth = value
        End Set
    End Property

    Public Property FMIssStartMonth() As Decimal
        Get
            Return mFMIssStartMonth
        End Get
        Set(ByVal value As Decimal)
            mFMIssStartMonth = value
        End Set
    End Property

    Public Property FMIssEndMonth() As Decimal
        Get
            Return mFMIssEndMonth
        End Get
        Set(ByVal value As Decimal)
            mFMIssEndMonth = value
        End Set
    End Property

    Public Property FMYear() As Decimal
        Get
            Return mFMYear
        End Get
        Set(ByVal value As Decimal)
            mFMYear = value
        End Set
    End Property

    Public Property FIArchiveDate() As DateTime
        Get
            Return mFIArchiveDate
        End Get
        Set(ByVal value As DateTime)
            mFIArchiveDate = value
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

#End Region

#Region "Read only Properties"

    ''' <summary>
    ''' Hands the current month-end date to WIC.Common.Utilities.GetYearMonth and returns the result
    ''' as text. It is computed on every read, so it follows later changes to CurrentMonthEndDate.
    ''' </summary>
    Public ReadOnly Property CurrentMonthEndDateYYYYMM() As String
        Get
            Return WIC.Common.Utilities.GetYearMonth(mCurrentMonthEndDate).ToString()
        End Get
    End Property

    ''' <summary>
    ''' Same conversion as CurrentMonthEndDateYYYYMM, applied to the close month-end date.
    ''' </summary>
    Public ReadOnly Property CloseMonthEndDateYYYYMM() As String
        Get
            Return WIC.Common.Utilities.GetYearMonth(mCloseMonthEndDate).ToString()
        End Get
    End Property

    ''' <summary>
    ''' Same conversion as CurrentMonthEndDateYYYYMM, applied to the prior month-end date.
    ''' </summary>
    Public ReadOnly Property PriorMonthEndDateYYYYMM() As String
        Get
            Return WIC.Common.Utilities.GetYearMonth(mPriorMonthEndDate).ToString()
        End Get
    End Property

    ''' <summary>
    ''' Same conversion as CurrentMonthEndDateYYYYMM, applied to the next month-end date.
    ''' </summary>
    Public ReadOnly Property NextMonthEndDateYYYYMM() As String
        Get
            Return WIC.Common.Utilities.GetYearMonth(mNextMonthEndDate).ToString()
        End Get
    End Property
    ''' <summary>
    ''' Two-digit month followed by two-digit day of the federal year start, padded with leading
    ''' zeros: month 7, day 4 gives "07" + "04" = "0704". An unset date (DateTime.MinValue) gives
    ''' "0101". Trim changes nothing because the text holds only digits.
    ''' </summary>
    Public ReadOnly Property FederalStartMMDD() As String
        Get
            Return (FederalCurrentYearStartDate.Month.ToString().PadLeft(2, "0"c) + _
                    FederalCurrentYearStartDate.Day.ToString().PadLeft(2, "0"c)).Trim
        End Get
    End Property
    ''' <summary>
    ''' Year digits followed by the two-digit month of the federal year start, so month 3 ends the
    ''' text with "03". The year is not padded, so an unset date gives "1" + "01" = "101".
    ''' </summary>
    Public ReadOnly Property FederalStartCCYYMM() As String
        Get
            Return (FederalCurrentYearStartDate.Year.ToString() + _
                    FederalCurrentYearStartDate.Month.ToString().PadLeft(2, "0"c)).Trim
        End Get
    End Property
    ''' <summary>
    ''' Same MMDD layout as FederalStartMMDD, taken from the federal year stop date; month 12, day
    ''' 31 gives "1231".
    ''' </summary>
    Public ReadOnly Property FederalStopMMDD() As String
        Get
            Return (FederalCurrentYearStopDate.Month.ToString().PadLeft(2, "0"c) + _
                    FederalCurrentYearStopDate.Day.ToString().PadLeft(2, "0"c)).Trim
        End Get
    End Property
    ''' <summary>
    ''' Year of the federal stop date, not the start date, returned as an Integer; an unset date
    ''' gives 1.
    ''' </summary>
    Public ReadOnly Property FederalYear() As Integer
        Get
            Return Year(FederalCurrentYearStopDate)
        End Get
    End Property
    ''' <summary>
    ''' MMDD text of the state year start, built the same way as FederalStartMMDD.
    ''' </summary>
    Public ReadOnly Property StateStartMMDD() As String
        Get
            Return (StateCurrentYearStartDate.Month.ToString().PadLeft(2, "0"c) + _
                    StateCurrentYearStartDate.Day.ToString().PadLeft(2, "0"c)).Trim
        End Get
    End Property
    ''' <summary>
    ''' Year of the state stop date as text, unlike FederalYear, which returns an Integer; an unset
    ''' date gives "1".
    ''' </summary>
    Public ReadOnly Property StateYear() As String
        Get
            Return CStr(Year(StateCurrentYearStopDate))
        End Get
    End Property
    ''' <summary>
    ''' Year of the calendar year stop date as text, or "1" when that date is unset.
    ''' </summary>
    Public ReadOnly Property CalendarYear() As String
        Get
            Return CStr(Year(CalendarCurrentYearStopDate))
        End Get
    End Property

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Does not call InitObject, unlike OutreachAgency and ReferenceTable. FieldMappings is not
    ''' assigned here, the Decimals are 0, the dates DateTime.MinValue and the two user id strings
    ''' Nothing unless InitObject is run.
    ''' </summary>
    Public Sub New()
    End Sub

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Sets FieldMappings before FieldValues.Load reads them, then resets all 34 fields: Decimals
    ''' to 0, dates to Nothing (DateTime.MinValue) and the user ids to empty strings.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = WIC.Utilities.Mapping.ProcessControlMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mProcessControlId = 0
        mNextMonthEndDate = Nothing
        mCurrentMonthEndDate = Nothing
        mPriorMonthEndDate = Nothing
        mCloseMonthEndDate = Nothing
        mCalendarMonthEndDate = Nothing
        mCalendarCurrentQtrStartDate = Nothing
        mCalendarCurrentQtrStopDate = Nothing
        mCalendarCurrentHalfYearStartDate = Nothing
        mCalendarCurrentHalfyearStopDate = Nothing
        mCalendarCurrentYearStartDate = Nothing
        mCalendarCurrentYearStopDate = Nothing
        mFederalCurrentQtrStartDate = Nothing
        mFederalCurrentQtrStopDate = Nothing
        mFederalCurrentHalfYearStartDate = Nothing
        mFedCurrentHalfyearStopDate = Nothing
        mFederalCurrentYearStartDate = Nothing
        mFederalCurrentYearStopDate = Nothing
        mStateCurrentQtrStartDate = Nothing
        mStateCurrentQtrStopDate = Nothing
        mStateCurrentHalfYearStartDate = Nothing
        mStateCurrentHalfYearStopDate = Nothing
        mStateCurrentYearStartDate = Nothing
        mStateCurrentYearStopDate = Nothing
        mFMRptStartMonth = 0
        mFMRptEndMonth = 0
        mFMIssStartMonth = 0
        mFMIssEndMonth = 0
        mFMYear = 0
        mFIArchiveDate = Nothing
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

#End Region

#Region "Overrides"

    ''' <summary>
    ''' Empty override of the base Verify; no date ordering or range is checked here.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region
End Class
