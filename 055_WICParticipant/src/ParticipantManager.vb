' Provides participant-level data operations for a manager class. It checks a risk factor against
' reference data, marks a household on site and counts its alerts, and fills a list item with
' appointment and check-issuance details. It also loads single education contacts and peer
' counselor referrals by key, and loads a participant's referrals together with their items. Every
' method works through the shared DBHelper connection, and reference lookups go through the lazily
' created WebReferenceData. Most methods close that connection in their Finally block only when no
' transaction is active, so a caller's open transaction keeps its connection.
Option Strict On
Imports System.Globalization
Imports WIC.Utilities
Imports System.Data.SqlClient
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess

Partial Public Class ParticipantManager
    Inherits BusinessManagerBase

#Region "Private Constants"
    ''' <summary>
    ''' The uppercase HH gives a 24-hour clock (00 to 23), so times render without an AM/PM marker.
    ''' </summary>
    Private Const STD_DATE_FORMAT As String = "MM/dd/yyyy"
    Private Const STD_TIME_FORMAT As String = "HH:mm:ss"
    Private Const InfantNumber As Integer = 1
    Private Const EverBreastfed As String = "Y"
    Private Const CurrentlyBreastfed As String = "Y"
    Private Const TerminatedReason As String = "V"
    Private Const HasVocDocument As String = "Y"
    Private Const RiskFactorCode As String = "502"
    Private Const HouseholdDisplay As String = "Y"
    Private Const NotProtected As String = "N"
    ''' <summary>
    ''' S and C repeat the values of STATELEVEL and CLINICLEVEL below, so either name yields the
    ''' same level code.
    ''' </summary>
    Private Const State As String = "S"
    Private Const Clinic As String = "C"
    Private Const Local As String = "L"
    Private Const AgeMethodCodeMonths As String = "M"
    Private Const AgeMethodCodeYears As String = "Y"
    Private Const BaseFoodCategoryForMilk As String = "B"
    Private Const BaseFoodCategoryForCheese As String = "E"
    Private Const BaseFoodCategoryForJuice As String = "F"
    ''' <summary>
    ''' These limits are Doubles so comparisons keep fractional measurements. Each postpartum limit
    ''' holds the same value as its general counterpart (18.5 and 25).
    ''' </summary>
    Private Const OverWeightLimit As Double = 25
    Private Const UnderWeightLimit As Double = 18.5
    Private Const PostpartumUnderWeightLimit As Double = 18.5
    ''' <summary>
    ''' The weight groups run 1 to 4 in rising order, so a larger group number means a heavier
    ''' classification.
    ''' </summary>
    Private Const UnderWeightGroup As Integer = 1
    Private Const NormalWeightGroup As Integer = 2
    Private Const OverWeightGroup As Integer = 3
    Private Const ObeseWeightGroup As Integer = 4
    Private Const WeightGainPerMonth As Integer = 7
    Private Const AgeCategory1ForPregnant As String = "1"
    Private Const AgeCategory2ForPregnant As String = "2"
    Private Const AgeCategory3ForPregnant As String = "3"
    Private Const LeadThreholdValue As Integer = 10
    Private Const HighRiskPregnancyAge As Integer = 15
    Private Const RiskPregnancyAge As Integer = 17
    ''' <summary>
    ''' 99 and 98 are reserved answer codes for a refused and an unknown quantity, and they differ
    ''' from each other so the two cases stay separate.
    ''' </summary>
    Private Const RefusedToAnswer As Integer = 99
    Private Const UnknownQuantity As Integer = 98
    Private Const WeeksOfGestationLimit As Integer = 37
    ''' <summary>
    ''' Converts pound and ounce pairs, such as those in mWeightPounds and mWeightOunces, to total
    ''' ounces. For example, 7 lb 8 oz is 7 * 16 + 8 = 120 ounces.
    ''' </summary>
    Private Const OnePoundInOunces As Integer = 16
    Private Const BreastfeedingTwoMonths As Integer = 2
    Private Const BreastfeedingLowerLimit As Integer = 8
    Private Const PostpartumOverWeightLimit As Double = 25
    Private Const TypeCodeOne As Integer = 1
    Private Const TypeCodeFive As Integer = 5
    Private Const InfantChildLowerLimit1Month As Integer = 19
    Private Const InfantChildLowerLimit2Month As Integer = 27
    Private Const InfantChildLowerLimit3Month As Integer = 19
    Private Const InfantChildLowerLimit4Month As Integer = 17
    Private Const InfantChildLowerLimit5Month As Integer = 15
    Private Const InfantChildLowerLimit6Month As Integer = 13
    ''' <summary>
    ''' Month boundaries for age in months. For example, 30 months lies between TwentyFourMonths and
    ''' ThirtySixMonths.
    ''' </summary>
    Private Const TwelveMonths As Integer = 12
    Private Const TwentyFourMonths As Integer = 24
    Private Const ThirtySixMonths As Integer = 36
    ''' <summary>
    ''' Risk factor codes are strings because IsRiskFactorReferenceHighRisk passes rfID.ToString to
    ''' the reference lookup. The 332Z and 135Z codes contain letters, so an integer could not hold
    ''' them.
    ''' </summary>
    Private Const RiskFactorCode101 As String = "101"
    Private Const RiskFactorCode103 As String = "103"
    Private Const RiskFactorCode111 As String = "111"
    Private Const RiskFactorCode113 As String = "113"
    Private Const RiskFactorCode114 As String = "114"
    Private Const RiskFactorCode115 As String = "115"
    Private Const RiskFactorCode121 As String = "121"
    Private Const RiskFactorCode131 As String = "131"
    Private Const RiskFactorCode132 As String = "132"
    Private Const RiskFactorCode133 As String = "133"
    Private Const RiskFactorCode135 As String = "135"
    Private Const RiskFactorCode141 As String = "141"
    Private Const RiskFactorCode142 As String = "142"
    Private Const RiskFactorCode151 As String = "151"
    Private Const RiskFactorCode153 As String = "153"
    Private Const RiskFactorCode201 As String = "201"
    Private Const RiskFactorCode211 As String = "211"
    Private Const RiskFactorCode302 As String = "302"
    Private Const RiskFactorCode303 As String = "303"
    Private Const RiskFactorCode304 As String = "304"
    Private Const RiskFactorCode311 As String = "311"
    Private Const RiskFactorCode312 As String = "312"
    Private Const RiskFactorCode321 As String = "321"
    Private Const RiskFactorCode331 As String = "331"
    Private Const RiskFactorCode332 As String = "332"
    Private Const RiskFactorCode333 As String = "333"
    Private Const RiskFactorCode334 As String = "334"
    Private Const RiskFactorCode335 As String = "335"
    Private Const RiskFactorCode337 As String = "337"
    Private Const RiskFactorCode338 As String = "338"
    Private Const RiskFactorCode343 As String = "343"
    Private Const RiskFactorCode345 As String = "345"
    Private Const RiskFactorCode359 As String = "359"
    Private Const RiskFactorCode371 As String = "371"
    Private Const RiskFactorCode372 As String = "372"
    Private Const RiskFactorCode418 As String = "418"
    Private Const RiskFactorCode421 As String = "421"
    Private Const RiskFactorCode502 As String = "502"
    Private Const RiskFactorCode601 As String = "601"
    Private Const RiskFactorCode701 As String = "701"
    Private Const RiskFactorCode702 As String = "702"
    Private Const RiskFactorCode801 As String = "801"
    Private Const RiskFactorCode802 As String = "802"
    Private Const RiskFactorCode903 As String = "903"
    Private Const RiskFactorCode904 As String = "904"
    Private Const RiskFactorCode332Z As String = "332Z"
    Private Const RiskFactorCode135Z As String = "135Z"
    Private Const AGENCYLEVEL As String = "A"
    Private Const CLINICLEVEL As String = "C"
    Private Const STATELEVEL As String = "S"
    Private Const ClassType_ShortDescription As String = "G"
    Private Const DuplicateKey As String = _
        "DELETE statement conflicted with COLUMN REFERENCE constraint"
    Private Const NO As String = "N"
    Private Const YES As String = "Y"
    ''' <summary>
    ''' The false code is 2, not 0, so a zero or unset integer matches neither TRUECODE nor
    ''' FALSECODE.
    ''' </summary>
    Private Const TRUECODE As Integer = 1
    Private Const FALSECODE As Integer = 2
    ''' <summary>
    ''' These education codes are single characters from "1" to "6", so ordinal string comparison
    ''' orders them the same as their numbers.
    ''' </summary>
    Private Const CVS_GRADE_SCHOOL As String = "1"
    Private Const CVS_SOME_HIGH_SCHOOL As String = "2"
    Private Const CVS_HIGH_SCHOOL_GRAD As String = "3"
    Private Const CVS_JUCO As String = "4"
    Private Const CVS_COLLEGE As String = "5"
    Private Const CVS_MASTERS As String = "6"
    Private Const StatusStillBornCode As String = "8"
    Private Const YesSmokingChangeCode As String = "1"
    Private Const NoSmokingChangeCode As String = "2"
    Private Const UnknownSmokingChangeCode As String = "9"
    Private Const ClassType_ClassLevel As String = "G"
    ''' <summary>
    ''' TANF and MEDICAID below repeat the values of TanfID and MedicaidID (2 and 3), so the two
    ''' names can be used interchangeably.
    ''' </summary>
    Private Const FoodStampsID As Integer = 1
    Private Const TanfID As Integer = 2
    Private Const MedicaidID As Integer = 3
    Private Const FDPIRID As Integer = 4
    Private Const OtherID As Integer = 5
    Private Const TANF As Integer = 2
    Private Const MEDICAID As Integer = 3
    Private Const TerminationReason As String = "3"
    Private Const HasBreastfed As String = "Y"
    Private Const HasNotBreastfed As String = "N"
    Private Const BreastfedUnknown As String = "U"
    ''' <summary>
    ''' 259 days equals WeeksOfGestationLimit (37) times 7, so this day limit matches the week
    ''' limit.
    ''' </summary>
    Private Const PrematurityDaysLimit As Integer = 259
    Private Const MAX_HEIGHT_STANDING As Double = 121.5

#End Region

#Region "Private Member Variables"

    ''' <summary>
    ''' Per-instance state. Every method below receives its inputs as parameters and does not read
    ''' these fields.
    ''' </summary>
    Private mStateWicId As String
    Private mMembers As Members
    Private mCertContacts As Certifications
    Private mHouseholdId As String
    Private mWeightPounds As Integer
    Private mWeightOunces As Integer
    Private mChildWeightInPounds As Integer
    Private mChildWeightInOunces As Integer
    Private mAgeInMonths As Integer
    Private mRiskFactorReferences As RiskFactorReferences
    Private mPregId As Integer
    ''' <summary>
    ''' This is a helper field separate from the DBHelper that every method in this file uses for
    ''' loading, searching and closing.
    ''' </summary>
    Private mUSDADbHelper As DRALENIA.BPDS.DataAccess.DBHelper
    Private mWebReferenceData As WebReferenceData

    ''' <summary>
    ''' Subscribers receive log messages through the LogMessageEventHandler delegate signature.
    ''' </summary>
    Public Event LogMessage As LogMessageEventHandler

    ''' <summary>
    ''' The getter creates the reference data on first access, so callers never receive Nothing.
    ''' Setting the property lets a shared instance be injected. Setting it to Nothing makes the
    ''' next read build a fresh instance.
    ''' </summary>
    Public Property WebReferenceData() As WebReferenceData
        Get
            If mWebReferenceData Is Nothing Then
                mWebReferenceData = New WebReferenceData()
            End If
            Return mWebReferenceData
        End Get
        Set(ByVal value As WebReferenceData)
            mWebReferenceData = value
        End Set
    End Property

#End Region


    ''' <summary>
    ''' The override has an empty body, so calling Verify on this manager performs no checks and
    ''' changes nothing.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

    ''' <summary>
    ''' Gathers the participant's age category and the two largest breastfeeding amounts across
    ''' their infants. It passes these, with the code as a string, to the reference table's
    ''' IsHighRisk, which decides the result. The participant and its Member must be non-null, or
    ''' the first lookup throws.
    ''' </summary>
    Public Function IsRiskFactorReferenceHighRisk(ByVal rfID As Integer, ByVal participant As Participant) As Boolean
        Dim AgeCategoryId As String = ""
        Dim maxNursingAmount As String
        Dim secondHighestNursingAmount As String
        Dim isHighRisk As Boolean = False

        ' The age category depends on both the WIC status code and the date of birth, so the same
        ' age can map to different categories for different statuses.
        AgeCategoryId = WebReferenceData.AgeCategories.GetAgeCategoryID(participant.Member.WicStatusCode, participant.Member.DateOfBirth)
        ' Both breastfeeding amounts are taken as strings and passed unchanged, so any formatting
        ' or empty-value handling is left to IsHighRisk.
        maxNursingAmount = participant.GetMaximumBreastfeedingAmountOfAllInfants()
        secondHighestNursingAmount = participant.GetSecondHighestBreastfeedingAmountOfAllInfants()
        isHighRisk = WebReferenceData.RiskFactorReferences.IsHighRisk(rfID.ToString, participant.Member.WicStatusCode, AgeCategoryId, maxNursingAmount, secondHighestNursingAmount)

        Return isHighRisk
    End Function

    ''' <summary>
    ''' Revised the method to pass Household ID as an additional parameter.
    ''' </summary>
    Public Function ToggleOnSite(ByVal stateWicId As String, ByVal onPremisesDate As String, ByVal householdId As String) As Integer
        Dim alertCount As Integer = 0
        Dim culture As CultureInfo = CultureInfo.InvariantCulture
        Try
            ' A Nothing stateWicId throws NullReferenceException at Trim before this check can
            ' run. Whitespace-only values are rejected the same as empty ones.
            If stateWicId.Trim().Length = 0 Then
                Throw New Exception("StateWicId is required. Operation cancelled.")
            End If
            ' IsNumeric alone would also accept forms such as "+1" or decimal points, so the
            ' length test narrows the input to 14 characters. A 14-character numeric string that
            ' is not all digits still reaches ParseExact and throws FormatException there.
            If Not IsNumeric(onPremisesDate) OrElse onPremisesDate.Length <> 14 Then
                Throw New Exception("Date is not in the proper format.")
            End If

            ' The member is loaded before the stored procedure runs because its HouseholdId, read
            ' from the database rather than the householdId parameter, is what GetAlertCount
            ' receives later.
            Dim m As New Member
            m.StateWicId = stateWicId
            DBHelper.Load(CType(m, DRALENIA.BPDS.BusinessObject))

            Dim spName As String = "dbo.uspToggleHouseholdOnsite"
            Using cm As SqlCommand = New SqlCommand(spName)
                cm.CommandType = CommandType.StoredProcedure
                AddParameter(cm, "@StateWicId", stateWicId)
                ' The invariant culture makes the MMddyyyyHHmmss parse independent of the server's
                ' regional settings.
                AddParameter(cm, "@OnPremisesDate", Date.ParseExact(onPremisesDate, "MMddyyyyHHmmss", culture))
                AddParameter(cm, "@HouseholdId", householdId)
                ExecuteNonQueryUpdate(cm, DBHelper)
            End Using

            ' The all-zero-time sentinel parses to Date.MinValue. For that value no alerts are
            ' counted and the method returns 0. Any other timestamp triggers the alert count.
            If onPremisesDate <> "01010001000000" Then
                'This indicates that the participant is being marked onsite. thus we need to determine 
                'if the participant has any alerts.
                alertCount = GetAlertCount(stateWicId, m.HouseholdId)
            End If
            m = Nothing
        Catch ex As Exception
            Throw
        Finally
            ' The connection is left open inside a caller's transaction, so closing it here would
            ' break later commands in that transaction.
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State() = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return alertCount
    End Function

    ''' <summary>
    ''' Runs two stored procedures on the list item's StateWicId and writes the results back into
    ''' the same object, which is also returned. The first procedure supplies appointment date,
    ''' phone and today's-appointment flag. The second supplies the check rows that fill the
    ''' monthly, bi-monthly and tri-monthly slots.
    ''' </summary>
    Public Function GetAppointmentDetail(ByVal ParticipantListItem As ParticipantListItem) As ParticipantListItem

        Dim mAppointmentDataset As New DataSet
        Dim mAppointmentDataAdapter As New SqlDataAdapter
        Dim mCommand As SqlCommand = Nothing
        Dim mFirmySetData As New DataSet
        Dim mFiCommand As SqlCommand = Nothing


        Try
            mCommand = New SqlCommand("uspParticipantAppointmentDetails_SELECT", CType(DBHelper.DatabaseConnection, SqlConnection))
            mCommand.CommandType = System.Data.CommandType.StoredProcedure
            mCommand.Parameters.Add("@PARTICIPANTWICID", SqlDbType.VarChar, 20).Value = ParticipantListItem.StateWicId

            mAppointmentDataAdapter.SelectCommand = mCommand

            ' DataAdapter.Fill opens a closed connection and closes it again afterwards, so this
            ' method works without opening DBHelper's connection first.
            mAppointmentDataAdapter.Fill(mAppointmentDataset)

            Dim i As Integer
            If mAppointmentDataset.Tables(0).Rows.Count > 0 Then
                ' Rows are scanned in the order the procedure returns them. The first row with a
                ' non-null NextAppointmentDate wins and ends the loop. Rows before it with a null
                ' date still overwrite the phone and today's-appointment flag.
                For i = 0 To mAppointmentDataset.Tables(0).Rows.Count - 1
                    If Not mAppointmentDataset.Tables(0).Rows(i)("NextAppointmentDate") Is DBNull.Value Then
                        ParticipantListItem.NextAppointmentDate = CDate(mAppointmentDataset.Tables(0).Rows(i)("NextAppointmentDate"))
                        If mAppointmentDataset.Tables(0).Rows(i)("Telephone1") Is DBNull.Value Then
                            ParticipantListItem.Telephone = ""
                        Else
                            ParticipantListItem.Telephone = CStr(mAppointmentDataset.Tables(0).Rows(i)("Telephone1"))
                        End If
                        ' The flag can already be True from an earlier null-date row, or from the
                        ' caller's input. A False in this row does not clear it here.
                        If Not ParticipantListItem.HasAppointmentToday Then
                            ParticipantListItem.HasAppointmentToday = (CInt(mAppointmentDataset.Tables(0).Rows(i)("HaveAnAppointmentToday")) = 1)
                        End If
                        Exit For
                    Else
                        ' The placeholder date marks "no next appointment". The check after the
                        ' loop relies on it to tell whether any row supplied a real date.
                        ParticipantListItem.NextAppointmentDate = CDate("1/1/1900")
                        If mAppointmentDataset.Tables(0).Rows(i)("HaveAnAppointmentToday") Is DBNull.Value Then
                            ParticipantListItem.HasAppointmentToday = False
                        Else
                            ParticipantListItem.HasAppointmentToday = (CInt(mAppointmentDataset.Tables(0).Rows(i)("HaveAnAppointmentToday")) = 1)
                        End If
                        If mAppointmentDataset.Tables(0).Rows(i)("Telephone1") Is DBNull.Value Then
                            ParticipantListItem.Telephone = ""
                        Else
                            ParticipantListItem.Telephone = CStr(mAppointmentDataset.Tables(0).Rows(i)("Telephone1"))
                        End If
                    End If
                Next
                ' Trace: rows [null date, today=1] then [real date, today=0]. The first row sets
                ' the flag True. The second sets the date and leaves the flag True before exiting.
                ' This check then forces the flag False. So the flag survives only when no row had
                ' a next appointment date.
                If ParticipantListItem.NextAppointmentDate <> CDate("1/1/1900") Then
                    ParticipantListItem.HasAppointmentToday = False
                End If
            End If

            mFiCommand = New SqlCommand("uspParticipantFiDetails_SELECT", CType(DBHelper.DatabaseConnection, SqlConnection))
            mFiCommand.CommandType = System.Data.CommandType.StoredProcedure
            mFiCommand.Parameters.Add("@PARTICIPANTWICID", SqlDbType.VarChar, 20).Value = ParticipantListItem.StateWicId

            ' The same adapter is reused for the second query. Only its SelectCommand changes, and
            ' the results go into a separate DataSet.
            mAppointmentDataAdapter.SelectCommand = mFiCommand

            mAppointmentDataAdapter.Fill(mFirmySetData)
            Dim mDataViews2 As DataView = New DataView(mFirmySetData.Tables(0))
            ' Sorting by LastUseDate descending makes index 0 the newest issuance, index 1 the
            ' next newest, and so on. The bi-monthly and tri-monthly branches depend on this
            ' order.
            mDataViews2.Sort = "LastUseDate desc"

            If mDataViews2.Count > 0 Then
                ' A Nothing IssuanceFrequency throws at ToLower. Matching is case-insensitive, and
                ' any other text falls to Case Else.
                Select Case ParticipantListItem.IssuanceFrequency.ToLower
                    Case "monthly"
                        ParticipantListItem.CheckStatusTriMonthly = ""
                        ParticipantListItem.CheckStatusBiMonthly = ""
                        ParticipantListItem.LastDateToUseWicChecks = CDate(mDataViews2(0)("LastUseDate"))
                        If IsDBNull(mDataViews2(0)("PFDTU")) Then
                            ParticipantListItem.PrintedFirstDateToUseWicChecks = Nothing
                        Else
                            ParticipantListItem.PrintedFirstDateToUseWicChecks = CDate(mDataViews2(0)("PFDTU"))
                        End If
                        ' Only the monthly branch blanks the status once the last use date is
                        ' before today. The bi-monthly and tri-monthly slots report Issued or
                        ' Voided regardless of expiry.
                        If CDate(mDataViews2(0)("LastUseDate")) >= Date.Today Then
                            If CInt(mDataViews2(0)("NumberOfValidChecks")) > 0 Then
                                ParticipantListItem.CheckStatusMonthly = "Issued"
                            Else
                                ParticipantListItem.CheckStatusMonthly = "Voided"
                            End If
                        Else
                            ParticipantListItem.CheckStatusMonthly = ""
                        End If
                    ' The newest row fills the bi-monthly slot and the second newest fills the
                    ' monthly slot. With a single row, its values are shifted down into the
                    ' monthly slot and the bi-monthly slot is reset. This means the monthly slot
                    ' is always filled first.
                    Case "bi-monthly"
                        ParticipantListItem.CheckStatusTriMonthly = ""
                        ParticipantListItem.LastDateToUseWicChecksBiMonthly = CDate(mDataViews2(0)("LastUseDate"))
                        If CInt(mDataViews2(0)("NumberOfValidChecks")) > 0 Then
                            ParticipantListItem.CheckStatusBiMonthly = "Issued"
                        Else
                            ParticipantListItem.CheckStatusBiMonthly = "Voided"
                        End If
                        If IsDBNull(mDataViews2(0)("PFDTU")) Then
                            ParticipantListItem.PrintedFirstDateToUseWicChecksBiMonthly = Nothing
                        Else
                            ParticipantListItem.PrintedFirstDateToUseWicChecksBiMonthly = CDate(mDataViews2(0)("PFDTU"))
                        End If
                        If mDataViews2.Count > 1 Then
                            ParticipantListItem.LastDateToUseWicChecks = CDate(mDataViews2(1)("LastUseDate"))
                            If CInt(mDataViews2(1)("NumberOfValidChecks")) > 0 Then
                                ParticipantListItem.CheckStatusMonthly = "Issued"
                            Else
                                ParticipantListItem.CheckStatusMonthly = "Voided"
                            End If
                            If IsDBNull(mDataViews2(1)("PFDTU")) Then
                                ParticipantListItem.PrintedFirstDateToUseWicChecks = Nothing
                            Else
                                ParticipantListItem.PrintedFirstDateToUseWicChecks = CDate(mDataViews2(1)("PFDTU"))
                            End If
                        Else
                            ParticipantListItem.LastDateToUseWicChecks = ParticipantListItem.LastDateToUseWicChecksBiMonthly
                            ParticipantListItem.CheckStatusMonthly = ParticipantListItem.CheckStatusBiMonthly
                            ParticipantListItem.PrintedFirstDateToUseWicChecks = ParticipantListItem.PrintedFirstDateToUseWicChecksBiMonthly
                            ParticipantListItem.LastDateToUseWicChecksBiMonthly = CDate("1/1/1900")
                            ParticipantListItem.CheckStatusBiMonthly = ""
                            ParticipantListItem.PrintedFirstDateToUseWicChecksBiMonthly = Nothing
                        End If
                    ' The newest row fills the tri-monthly slot, the second the bi-monthly slot
                    ' and the third the monthly slot. With fewer rows, the values shift down so
                    ' the filled slots start from monthly.
                    Case "tri-monthly"
                        ParticipantListItem.LastDateToUseWicChecksTriMonthly = CDate(mDataViews2(0)("LastUseDate"))
                        If CInt(mDataViews2(0)("NumberOfValidChecks")) > 0 Then
                            ParticipantListItem.CheckStatusTriMonthly = "Issued"
                        Else
                            ParticipantListItem.CheckStatusTriMonthly = "Voided"
                        End If
                        If IsDBNull(mDataViews2(0)("PFDTU")) Then
                            ParticipantListItem.PrintedFirstDateToUseWicChecksTriMonthly = Nothing
                        Else
                            ParticipantListItem.PrintedFirstDateToUseWicChecksTriMonthly = CDate(mDataViews2(0)("PFDTU"))
                        End If
                        If mDataViews2.Count > 1 Then
                            ParticipantListItem.LastDateToUseWicChecksBiMonthly = CDate(mDataViews2(1)("LastUseDate"))
                            If IsDBNull(mDataViews2(1)("PFDTU")) Then
                                ParticipantListItem.PrintedFirstDateToUseWicChecksBiMonthly = Nothing
                            Else
                                ParticipantListItem.PrintedFirstDateToUseWicChecksBiMonthly = CDate(mDataViews2(1)("PFDTU"))
                            End If
                            If CInt(mDataViews2(1)("NumberOfValidChecks")) > 0 Then
                                ParticipantListItem.CheckStatusBiMonthly = "Issued"
                            Else
                                ParticipantListItem.CheckStatusBiMonthly = "Voided"
                            End If
                            If mDataViews2.Count > 2 Then
                                ParticipantListItem.LastDateToUseWicChecks = CDate(mDataViews2(2)("LastUseDate"))
                                If IsDBNull(mDataViews2(2)("PFDTU")) Then
                                    ParticipantListItem.PrintedFirstDateToUseWicChecks = Nothing
                                Else
                                    ParticipantListItem.PrintedFirstDateToUseWicChecks = CDate(mDataViews2(2)("PFDTU"))
                                End If
                                If CInt(mDataViews2(2)("NumberOfValidChecks")) > 0 Then
                                    ParticipantListItem.CheckStatusMonthly = "Issued"
                                Else
                                    ParticipantListItem.CheckStatusMonthly = "Voided"
                                End If
                            Else
                                ' Two-row trace: the monthly slot takes the older row copied from
                                ' the bi-monthly slot. The bi-monthly slot takes the newest row
                                ' copied from the tri-monthly slot. The tri-monthly slot is then
                                ' reset to the placeholder date, empty status and Nothing.
                                ParticipantListItem.LastDateToUseWicChecks = ParticipantListItem.LastDateToUseWicChecksBiMonthly
                                ParticipantListItem.CheckStatusMonthly = ParticipantListItem.CheckStatusBiMonthly
                                ParticipantListItem.PrintedFirstDateToUseWicChecks = ParticipantListItem.PrintedFirstDateToUseWicChecksBiMonthly

                                ParticipantListItem.LastDateToUseWicChecksBiMonthly = ParticipantListItem.LastDateToUseWicChecksTriMonthly
                                ParticipantListItem.CheckStatusBiMonthly = ParticipantListItem.CheckStatusTriMonthly
                                ParticipantListItem.PrintedFirstDateToUseWicChecksBiMonthly = ParticipantListItem.PrintedFirstDateToUseWicChecksTriMonthly

                                ParticipantListItem.LastDateToUseWicChecksTriMonthly = CDate("1/1/1900")
                                ParticipantListItem.CheckStatusTriMonthly = ""
                                ParticipantListItem.PrintedFirstDateToUseWicChecksTriMonthly = Nothing
                            End If
                        Else
                            ' One-row trace: the single row moves from the tri-monthly slot into
                            ' the monthly slot, and both the bi-monthly and tri-monthly slots are
                            ' reset.
                            ParticipantListItem.LastDateToUseWicChecks = ParticipantListItem.LastDateToUseWicChecksTriMonthly
                            ParticipantListItem.CheckStatusMonthly = ParticipantListItem.CheckStatusTriMonthly
                            ParticipantListItem.PrintedFirstDateToUseWicChecks = ParticipantListItem.PrintedFirstDateToUseWicChecksTriMonthly

                            ParticipantListItem.LastDateToUseWicChecksBiMonthly = CDate("1/1/1900")
                            ParticipantListItem.CheckStatusBiMonthly = ""
                            ParticipantListItem.PrintedFirstDateToUseWicChecksBiMonthly = Nothing

                            ParticipantListItem.LastDateToUseWicChecksTriMonthly = CDate("1/1/1900")
                            ParticipantListItem.CheckStatusTriMonthly = ""
                            ParticipantListItem.PrintedFirstDateToUseWicChecksTriMonthly = Nothing
                        End If
                    ' Unrecognized frequencies get all three statuses blanked. Only the monthly
                    ' last-use and printed first-use dates come from the newest row.
                    Case Else
                        ParticipantListItem.CheckStatusTriMonthly = ""
                        ParticipantListItem.CheckStatusBiMonthly = ""
                        ParticipantListItem.CheckStatusMonthly = ""
                        ParticipantListItem.LastDateToUseWicChecks = CDate(mDataViews2(0)("LastUseDate"))
                        If IsDBNull(mDataViews2(0)("PFDTU")) Then
                            ParticipantListItem.PrintedFirstDateToUseWicChecks = Nothing
                        Else
                            ParticipantListItem.PrintedFirstDateToUseWicChecks = CDate(mDataViews2(0)("PFDTU"))
                        End If
                End Select

            Else
                ' When there are no check rows, only the statuses and the monthly last-use date
                ' are reset. The bi-monthly, tri-monthly and printed first-use date fields keep
                ' whatever values the item already held.
                ParticipantListItem.CheckStatusMonthly = ""
                ParticipantListItem.CheckStatusBiMonthly = ""
                ParticipantListItem.CheckStatusTriMonthly = ""
                ParticipantListItem.LastDateToUseWicChecks = CDate("1/1/1900")
            End If
        Catch ex As Exception
            Throw
        Finally
            ' This Finally closes an open connection without consulting DBHelper.inTransaction,
            ' unlike the other methods in this file.
            If Not DBHelper.DatabaseConnection Is Nothing AndAlso DBHelper.DatabaseConnection.State() = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            If Not mCommand Is Nothing Then
                mCommand.Dispose()
            End If
            If Not mFiCommand Is Nothing Then
                mFiCommand.Dispose()
            End If

            mAppointmentDataAdapter.Dispose()

            mAppointmentDataset = Nothing
            mFirmySetData = Nothing
        End Try

        Return ParticipantListItem
    End Function

    ''' <summary>
    ''' Looks up one education contact by its four key values. It returns Nothing when no stored
    ''' record matches and the loaded object otherwise.
    ''' </summary>
    Public Function GetEducationContact(ByVal contactMethod As String, ByVal contactDate As Date, ByVal stateWicId As String, ByVal contactType As String) As EducationContact
        Dim edContact As New EducationContact()
        Dim filters As Filters = New Filters()
        Try
            If stateWicId.Trim().Length = 0 Then
                Throw New Exception("StateWicId is required. Operation cancelled.")
            End If
            edContact.StateWicId = stateWicId
            edContact.ContactDate = contactDate
            edContact.MethodCode = contactMethod
            edContact.TypeCode = contactType
            ' Load fills the object from the key fields set just above, so all four must be
            ' assigned before this call.
            DBHelper.Load(CType(edContact, DRALENIA.BPDS.BusinessObject))
            ' After Load, IsNew still being True means no row matched the key. The Finally block
            ' runs after either Return, so the connection handling applies to both outcomes.
            If edContact.IsNew Then
                Return Nothing
            End If
            Return edContact
        Catch ex As Exception
            Throw
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State() = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Same load-by-key pattern as GetEducationContact, with StateWicId and ReferralDate as the
    ''' key. It returns Nothing when no referral matches.
    ''' </summary>
    Public Function GetPeerCounselorReferral(ByVal ReferralDate As Date, ByVal stateWicId As String) As PeerCounselorReferral
        Dim pcReferral As New PeerCounselorReferral()
        Dim filters As Filters = New Filters()
        Try
            If stateWicId.Trim().Length = 0 Then
                Throw New Exception("StateWicId is required. Operation cancelled.")
            End If
            pcReferral.StateWicId = stateWicId
            pcReferral.ReferralDate = ReferralDate
            DBHelper.Load(CType(pcReferral, DRALENIA.BPDS.BusinessObject))
            If pcReferral.IsNew Then
                Return Nothing
            End If
            Return pcReferral
        Catch ex As Exception
            Throw
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State() = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns every referral for the participant, each with its item collection attached. No
    ''' matches yields an empty collection, not Nothing.
    ''' </summary>
    Public Function GetPeerCounselorReferrals(ByVal stateWicId As String) As PeerCounselorReferrals
        Dim mItems As New PeerCounselorReferrals()
        Dim filters As Filters = New Filters()
        Try
            If stateWicId.Trim().Length = 0 Then
                Throw New Exception("StateWicId is required. Operation cancelled.")
            End If
            filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And)
            DBHelper.Search(Mapping.PeerCounselorReferralMapping.GetMappings, mItems, filters)

            ' Issues one extra item query per referral, so n referrals cost n + 1 searches. Each
            ' helper call's Finally may close the connection between iterations when no
            ' transaction is active.
            For Each mItem As PeerCounselorReferral In mItems
                mItem.PeerCounselorReferralItems = GetPeerCounselorReferralItems(mItem.StateWicId, mItem.ReferralDate)
            Next
        Catch ex As Exception
            Throw
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State() = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return mItems
    End Function

    ''' <summary>
    ''' Searches the items matching both the participant and the referral date. The result is an
    ''' empty collection when nothing matches.
    ''' </summary>
    Private Function GetPeerCounselorReferralItems(ByVal stateWicId As String, ByVal referralDate As Date) As PeerCounselorReferralItems
        Dim filters As Filters = New Filters
        Dim mItems As New PeerCounselorReferralItems()
        Try
            ' In Visual Basic a Nothing string compares equal to "", so a Nothing stateWicId is
            ' rejected here as well.
            If stateWicId = "" Then
                Throw New Exception("StateWicId not specified.Operation cancelled.")
            End If
            ' Comparing a Date with Nothing tests for Date.MinValue, the default of an unassigned
            ' Date.
            If referralDate = Nothing Then
                Throw New Exception("Referral Date not specified.Operation calcelled.")
            End If

            filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And)
            filters.Add(New Filter("ReferralDate", OperatorType.Equal, referralDate), ComparerType.And)

            ' The two filters are joined with And, so only items matching both the participant and
            ' the exact referral date are returned.
            DBHelper.Search(Mapping.PeerCounselorReferralItemMapping.GetMappings, mItems, filters)
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False Then
                If DBHelper.DatabaseConnection.State() = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
            filters = Nothing
        End Try

        Return mItems
    End Function

End Class
