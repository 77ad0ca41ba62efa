' Shows the details of one food instrument disposition record, which the caller passes in through
' FIDispositionListItem before the form is shown. The Load handler fills every label from that
' item, turning status codes, dates, amounts and the WIC status code into display text. The serial
' number and participation date labels then feed the EBT items and reconciliation dialogs. The
' household ID label feeds the household EBT account dialog, which opens only when the current
' staff member holds the required permission.
Imports Wic.LocalCache
Imports Wic.Windows.FoodInstruments

Public Class frmEBTFIDetail
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Enums and Constants and Declarations"
    ''' <summary>
    ''' Set by the caller before Load, because PopulateFoodInstrumentDisposition reads its fields
    ''' directly.
    ''' </summary>
    Private mFIDispositionListItem As WIC.FoodInstruments.FIDispositionListItem
    Private mResourceManager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager

    Private Const Dollar As String = "$"
    ''' <summary>
    ''' The # placeholders are optional digits, so 1234.567 formats as "$1234.57" and 12.50 as
    ''' "$12.5".
    ''' </summary>
    Private Const CurrencyValue As String = "{0:$#####.##}"

#End Region

    Public Property FIDispositionListItem() As WIC.FoodInstruments.FIDispositionListItem
        Get
            Return mFIDispositionListItem
        End Get
        Set(ByVal Value As WIC.FoodInstruments.FIDispositionListItem)
            mFIDispositionListItem = Value
        End Set
    End Property

    ''' <summary>
    ''' Called once from Load; any exception raised here, such as from Substring, reaches Load's
    ''' handler.
    ''' </summary>
    Private Sub PopulateFoodInstrumentDisposition()

        lblSerialNumberText.Text = mFIDispositionListItem.CheckNumber
        lblFItypeText.Text = mFIDispositionListItem.FoodInstrumentType
        lblServiceSiteText.Text = mFIDispositionListItem.AgencyId & " " & mFIDispositionListItem.ServiceSiteId

        ' A status not listed here leaves the label with whatever text it already had;
        ' FIStatuses.OK is shown as "Redeemed".
        Select Case mFIDispositionListItem.CheckStatus
            Case FIStatuses.Expired
                lblStatusText.Text = "Expired"
            Case FIStatuses.Issued
                lblStatusText.Text = "Issued"
            Case FIStatuses.OK
                lblStatusText.Text = "Redeemed"
            Case FIStatuses.Stolen
                lblStatusText.Text = "Stolen"
            Case FIStatuses.Void
                lblStatusText.Text = "Voided"
            Case FIStatuses.PartialRedemption
                lblStatusText.Text = "Partial Redemption"
        End Select

        ' DateTime.MinValue marks an unset date here and below, and it is shown as blank.
        If mFIDispositionListItem.IssuedDate <> System.DateTime.MinValue Then
            lblIssuedDateText.Text = mFIDispositionListItem.IssuedDate.ToShortDateString
        Else
            lblIssuedDateText.Text = String.Empty
        End If

        ' Takes characters 5–6, a slash, then characters 1–4, so a "YYYYMM" value displays as
        ' "MM/YYYY"; a non-empty value shorter than six characters makes Substring throw.
        If mFIDispositionListItem.ParticipationDate <> "" Then
            lblParticipationDateText.Text = New System.Text.StringBuilder _
                            (mFIDispositionListItem.ParticipationDate.Substring(4, 2)). _
                            Append("/").Append(mFIDispositionListItem.ParticipationDate.Substring(0, 4)).ToString
        Else
            lblParticipationDateText.Text = String.Empty
        End If

        ' "Not status <> Expired" means status = Expired, so a real expiration date appears only
        ' for expired instruments that have one; every other case shows "N/A".
        If Not mFIDispositionListItem.CheckStatus <> FIStatuses.Expired And Not mFIDispositionListItem.ExpirationDate = System.DateTime.MinValue Then
            lblExpirationDateText.Text = mFIDispositionListItem.ExpirationDate.ToShortDateString
        Else
            lblExpirationDateText.Text = "N/A"
        End If

        If mFIDispositionListItem.FirstUseDate <> System.DateTime.MinValue Then
            lblFirstDateText.Text = mFIDispositionListItem.FirstUseDate.ToShortDateString
        Else
            lblFirstDateText.Text = String.Empty
        End If

        If mFIDispositionListItem.LastUseDate <> System.DateTime.MinValue Then
            lblLastDateText.Text = mFIDispositionListItem.LastUseDate.ToShortDateString
        Else
            lblLastDateText.Text = String.Empty
        End If

        ' A paid date is shown only when it passes IsDate and is not MinValue; otherwise "N/A".
        If IsDate(mFIDispositionListItem.PaidDate) _
        And Not mFIDispositionListItem.PaidDate = System.DateTime.MinValue Then
            lblPaidDateText.Text = mFIDispositionListItem.PaidDate.ToShortDateString
        Else
            lblPaidDateText.Text = "N/A"
        End If

        ' Zero or negative amounts show "N/A" instead of a formatted currency value.
        If mFIDispositionListItem.PaidAmount > 0 Then
            lblPaidAmountText.Text = String.Format(CurrencyValue, mFIDispositionListItem.PaidAmount).ToString
        Else
            lblPaidAmountText.Text = "N/A"
        End If
        lblStateWICIDText.Text = mFIDispositionListItem.StateWicId
        lblHouseholdIDText.Text = mFIDispositionListItem.HouseholdId
        ' Produces "Last, First M.", and the trailing period is appended whatever MiddleInitial
        ' holds.
        lblNameText.Text = New System.Text.StringBuilder(mFIDispositionListItem.LastName).Append(",").Append(" ").Append(mFIDispositionListItem.FirstName).Append(" ").Append(mFIDispositionListItem.MiddleInitial).Append(".").ToString
        ' Resolves the code to its description through the cached reference table, giving an empty
        ' string when there is no match.
        lblWICStatusText.Text = GetWicCategoryDescription(mFIDispositionListItem.WicStatus)
        lblPriorityText.Text = mFIDispositionListItem.Priority
        'SCR 50973
        lblEBTAccount.Text = mFIDispositionListItem.EBTAccount
        lblLastPAN.Text = CStr(mFIDispositionListItem.LastPAN)
    End Sub

    ''' <summary>
    ''' Scans the food instrument void reason dictionary list in order and returns the description
    ''' of the first entry whose ExternalID equals reasonCode.
    ''' </summary>
    Private Function GetVoidReasonDescription(ByVal reasonCode As String) As String
        Dim found As Boolean = False
        Dim description As String = ""
        Dim reasons As DictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.FoodInstrumentVoidReason, False, False)
        For Each reason As DictionaryListItem In reasons
            If reason.ExternalID = reasonCode Then
                description = reason.Description
                found = True
                Return reason.Description
            End If
        Next
        ' Reached only when no entry matched, since a match returns from inside the loop, so this
        ' yields "".
        If found Then
            Return description
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Loads the WIC status reference table from the local cache into codes, filters it to rows
    ''' whose WicStatusCode equals the argument, and returns the first row's description, or "" when
    ''' none match.
    ''' </summary>
    Private Function GetWicCategoryDescription(ByVal wicCategoryCode As String) As String

        Dim codes As New Wic.Common.WicStatuses
        Dim searchFilters As New DRALENIA.BPDS.DataAccess.Filters
        Dim lrd As New Wic.LocalCache.LocalReferenceData
        Dim result As String

        Try
            With lrd
                .GetData(Wic.LocalCache.LocalReferenceData.TableEnum.WicStatus, _
                         WIC.Common.Mapping.WicStatusMapping.GetMappings, codes, Nothing, False)
            End With
            searchFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("WicStatusCode", _
                                                               DRALENIA.BPDS.DataAccess.OperatorType.IsEqualTo, _
                                                               wicCategoryCode), _
                              DRALENIA.BPDS.DataAccess.ComparerType.And_)

            ' Search returns the filtered rows as a new collection, which is cast back to
            ' WicStatuses to read Description.
            codes = CType(codes.Search(searchFilters), WIC.Common.WicStatuses)
            If codes.Count > 0 Then
                result = codes.Item(0).Description
            Else
                result = ""
            End If
        Catch ex As Exception
            ' Rethrows to the caller; during Load, the form's HandleException reports it.
            Throw ex
        Finally
            codes = Nothing
            searchFilters = Nothing
            lrd = Nothing
        End Try

        Return result
    End Function

#Region " Form Events "

    ''' <summary>
    ''' Shows the wait cursor while it sets the help file, loads the icon and fills the labels; any
    ''' failure is passed to HandleException with the form caption, and the cursor is reset
    ''' afterwards.
    ''' </summary>
    Private Sub frmFoodInstrumentDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' The help file is resolved one folder above the application's base directory.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"

        Dim rm As New WIC.Common.ResourceManager

        Try
            Icon = rm.GetIcon(ResourceManager.WindowsResourceIDs.Icon_Details)
            PopulateFoodInstrumentDisposition()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            rm = Nothing
        End Try

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the EBT items dialog modally for this instrument and disposes it in Finally whether or
    ''' not ShowDialog succeeds.
    ''' </summary>
    Private Sub btnFoodItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFoodItems.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmFIHistory As New frmEBTItems

        Try
            frmFIHistory.SerialNumber = lblSerialNumberText.Text.Trim()
            ' Passes the formatted label text ("MM/YYYY" or empty), not the raw participation
            ' date.
            frmFIHistory.ParticipationDate = lblParticipationDateText.Text.Trim()
            frmFIHistory.ShowDialog()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            frmFIHistory.Dispose()
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Disposing the form closes it.
        Dispose()
    End Sub

    ''' <summary>
    ''' Same pattern as the food items button, but it opens the reconciliation items dialog with the
    ''' same serial number and formatted participation date.
    ''' </summary>
    Private Sub btnReconciliationTrans_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReconciliationTrans.Click
        Me.Cursor = Cursors.WaitCursor

        Dim frmFIRecon As New WIC.Windows.FoodInstruments.frmEBTReconciliationItems

        Try
            frmFIRecon.SerialNumber = lblSerialNumberText.Text.Trim
            frmFIRecon.ParticipationDate = lblParticipationDateText.Text.Trim
            frmFIRecon.ShowDialog()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            frmFIRecon.Dispose()
        End Try
    End Sub

    Private Sub btnEBTAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEBTAccount.Click
        Cursor = Cursors.WaitCursor

        Try
            ' Requires Update access on the ParticipantEbtAvailREADONLY feature; without it, a
            ' message is shown instead of the dialog.
            If Wic.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.Update, _
                                                  Wic.Security.FeatureTypeEnum.ParticipantEbtAvailREADONLY) Then
                ' Using disposes the account dialog once ShowDialog returns.
                Using frmHhEbtAcct As New WIC.Windows.Participant.frmHHEBTAccount
                    With frmHhEbtAcct
                        .HouseholdID = lblHouseholdIDText.Text
                        .ShowDialog()
                    End With
                End Using
            Else
                ' The message text comes from the form-level resource manager created with the
                ' field.
                MsgBox(mResourceManager.GetString(ResourceManager.WindowsResourceIDs.Exception_UserDoesNotHaveAccessToScreen), _
                      MsgBoxStyle.Exclamation, _
                      Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Resets the cursor on every path, including after an error has been reported.
            Cursor = Cursors.Default
        End Try

    End Sub

#End Region

End Class
