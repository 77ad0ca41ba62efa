' Displays one food instrument disposition record in read-only labels and lets the user open its
' food item and rejection screens. The caller assigns the record through the FIDispositionListItem
' property before the form is shown. The Load handler then sets the help file and icon and calls
' PopulateFoodInstrumentDisposition, which formats each field into its label and looks up
' void-reason and WIC-status descriptions from local reference data. Any exception raised during
' that fill goes to HandleException instead of leaving Load. Both child-screen buttons read the
' serial number label, so they depend on the fill having run first.
Imports System.Text

Partial Public Class frmFoodInstrumentDetail

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Private Member variables "
    ''' <summary>
    ''' Set through the property before the form loads, and every label is filled from it. If it is
    ''' Nothing, PopulateFoodInstrumentDisposition fails on its first line and the Load handler
    ''' reports the failure.
    ''' </summary>
    Private mFIDispositionListItem As WIC.FoodInstruments.FIDispositionListItem
    Private Const Dollar As String = "$"
    ''' <summary>
    ''' Composite format for money labels: a leading dollar sign, optional integer digits and two
    ''' decimals, so 12.5 shows as "$12.50".
    ''' </summary>
    Private Const CurrencyValue As String = "{0:$#####.#0}"
#End Region

#Region " Public Methods "

    ''************************************************************************************
    '' <summary>
    '' Gets or sets the food instrument disposition shown by the form
    '' </summary>
    '' <param name="Value">
    '' 	[in] <see cref="FIDispositionListItem">FIDispositionListItem</see> 
    '' </param>
    '' <revisionHistory>
    '' <revision date="2/28/2003">Initial Class Version</revision>
    ''************************************************************************************
    Public Property FIDispositionListItem() As WIC.FoodInstruments.FIDispositionListItem
        Get
            Return mFIDispositionListItem
        End Get
        Set(ByVal Value As WIC.FoodInstruments.FIDispositionListItem)
            mFIDispositionListItem = Value
        End Set
    End Property

#End Region

#Region " Private Methods "

    ''************************************************************************************
    '' <summary>
    '' populates data into the form
    '' </summary>
    '' <remarks>
    '' Called by <see cref="">frmFoodInstrumentDetail_Load</see> method.
    '' </remarks>
    '' <revisionHistory>
    '' <revision date="2/28/2003">Initial Class Version</revision>
    ''************************************************************************************
    Private Sub PopulateFoodInstrumentDisposition()

        lblSerialNumberText.Text = mFIDispositionListItem.CheckNumber
        lblFItypeText.Text = mFIDispositionListItem.FoodInstrumentType
        lblServiceSiteText.Text = mFIDispositionListItem.ServiceSiteId
        ' A CheckStatus code not matched below, such as 5, leaves the status label with whatever
        ' text it already had.
        If mFIDispositionListItem.CheckStatus = 2 Then
            lblStatusText.Text = "Expired"
        ElseIf mFIDispositionListItem.CheckStatus = 4 Then
            lblStatusText.Text = "Issued"
        ElseIf mFIDispositionListItem.CheckStatus = 0 Then
            lblStatusText.Text = "Redeemed"
        ElseIf mFIDispositionListItem.CheckStatus = 3 Then
            lblStatusText.Text = "Stolen"
        ElseIf mFIDispositionListItem.CheckStatus = 1 Then
            lblStatusText.Text = "Voided"
        ElseIf mFIDispositionListItem.CheckStatus = 6 Then
            lblStatusText.Text = "Lost"
        End If

        ' A default DateTime (January 1 of year 1) means "no date" throughout this method. Issued,
        ' first-use and last-use dates then show blank, while expiration and paid dates show
        ' "N/A".
        If mFIDispositionListItem.IssuedDate <> New DateTime Then
            lblIssuedDateText.Text = mFIDispositionListItem.IssuedDate.ToString("MM/dd/yyyy")
        Else
            lblIssuedDateText.Text = String.Empty
        End If

        If mFIDispositionListItem.ParticipationDate <> "" Then
            ' ParticipationDate is read as the year in characters 0 to 3 and the month in
            ' characters 4 and 5, so "200305" becomes "05/2003". A non-empty string shorter than
            ' six characters throws here, and the Load handler reports the exception.
            lblParticipationDateText.Text = New System.Text.StringBuilder(mFIDispositionListItem.ParticipationDate.Substring(4, 2)).Append("/").Append(mFIDispositionListItem.ParticipationDate.Substring(0, 4)).ToString() ''MM/yyyy
        Else
            lblParticipationDateText.Text = String.Empty
        End If

        If mFIDispositionListItem.ExpirationDate <> New DateTime Then
            lblExpirationDateText.Text = mFIDispositionListItem.ExpirationDate.ToString("MM/dd/yyyy")
        Else
            lblExpirationDateText.Text = "N/A"
        End If
        If mFIDispositionListItem.FirstUseDate <> New DateTime Then
            lblFirstDateText.Text = mFIDispositionListItem.FirstUseDate.ToString("MM/dd/yyyy")
        Else
            lblFirstDateText.Text = String.Empty
        End If
        If mFIDispositionListItem.LastUseDate <> New DateTime Then
            lblLastDateText.Text = mFIDispositionListItem.LastUseDate.ToString("MM/dd/yyyy")
        Else
            lblLastDateText.Text = String.Empty
        End If
        ' The paid date is shown only when it passes IsDate and also differs from the default
        ' DateTime.
        If IsDate(mFIDispositionListItem.PaidDate) And mFIDispositionListItem.PaidDate <> New DateTime Then
            lblPaidDateText.Text = mFIDispositionListItem.PaidDate.ToString("MM/dd/yyyy")
        Else
            lblPaidDateText.Text = "N/A"
        End If
        ' A paid amount of zero or less shows "N/A" instead of a formatted value.
        If mFIDispositionListItem.PaidAmount > 0 Then
            lblPaidAmountText.Text = String.Format(CurrencyValue, mFIDispositionListItem.PaidAmount).ToString()
        Else
            lblPaidAmountText.Text = "N/A"
        End If
        ' The void date is printed only for status 1 (Voided). The reason label below depends only
        ' on the reason code being non-empty, so the two are independent.
        If mFIDispositionListItem.CheckStatus = 1 Then
            lblVoidDateText.Text = mFIDispositionListItem.VoidDate.ToString("MM/dd/yyyy")
        Else
            lblVoidDateText.Text = "N/A"
        End If
        If mFIDispositionListItem.VoidReasonCode <> String.Empty Then
            lblVoidReasonText.Text = GetVoidReasonDescription(mFIDispositionListItem.VoidReasonCode)
        Else
            lblVoidReasonText.Text = "N/A"
        End If
        ' One label serves two cases: status 3 shows the stolen report date and status 6 shows the
        ' lost report date.
        If mFIDispositionListItem.CheckStatus = 3 Then
            lblStolenDateText.Text = mFIDispositionListItem.ReportedStolenDate.ToString("MM/dd/yyyy")
        ElseIf mFIDispositionListItem.CheckStatus = 6 Then
            lblStolenDateText.Text = mFIDispositionListItem.ReportedLostDate.ToString("MM/dd/yyyy")
        Else
            lblStolenDateText.Text = "N/A"
        End If

        ' The button that opens the rejection screen is usable only for rejected instruments.
        If mFIDispositionListItem.IsRejected Then
            btnRejectInfo.Enabled = True
        Else
            btnRejectInfo.Enabled = False
        End If

        '' Show middle initial with "."
        Dim strMI As String = ""
        If mFIDispositionListItem.MiddleInitial.Trim.Length > 0 Then
            strMI = mFIDispositionListItem.MiddleInitial & "."
        End If

        lblMailedText.Text = mFIDispositionListItem.Mailed
        lblStateWICIDText.Text = mFIDispositionListItem.StateWicId
        lblHouseholdIDText.Text = mFIDispositionListItem.HouseholdId
        ' With LastName "Smith", FirstName "Jane" and MiddleInitial "A", this gives "Smith, Jane
        ' A.". A blank initial leaves the name ending in a space.
        lblNameText.Text = New StringBuilder(mFIDispositionListItem.LastName).Append(",").Append(" ").Append(mFIDispositionListItem.FirstName).Append(" ").Append(strMI).ToString()
        ' The WicStatus code is translated through local reference data, and an unknown code
        ' leaves the label empty.
        lblWICStatusText.Text = GetWicCategoryDescription(mFIDispositionListItem.WicStatus)
        lblPriorityText.Text = mFIDispositionListItem.Priority
        lblVendorIDText.Text = mFIDispositionListItem.VendorId
        lblStampNumberText.Text = mFIDispositionListItem.StampNumber
        lblPeerGroupText.Text = mFIDispositionListItem.PeerGroup
        lblVendorNameText.Text = mFIDispositionListItem.VendorName
        If mFIDispositionListItem.AvgPrice > 0 Then
            lblAvgPriceText.Text = String.Format(CurrencyValue, mFIDispositionListItem.AvgPrice).ToString()
        Else
            lblAvgPriceText.Text = String.Empty
        End If

        ' PercentOver is a string with a percent sign appended, so "15" shows as "15%".
        If mFIDispositionListItem.PercentOver <> "" Then
            lblPercentOverText.Text = mFIDispositionListItem.PercentOver & "%"
        Else
            lblPercentOverText.Text = String.Empty
        End If
        If mFIDispositionListItem.MaxPrice > 0 Then
            lblMaximumPriceText.Text = String.Format(CurrencyValue, mFIDispositionListItem.MaxPrice).ToString()
        Else
            lblMaximumPriceText.Text = String.Empty
        End If

    End Sub
    ''' <summary>
    ''' Scans the VoidReasons dictionary list from the local cache and returns the Description of
    ''' the first entry whose ExternalID equals reasonCode exactly. When nothing matches, it returns
    ''' an empty string.
    ''' </summary>
    Private Function GetVoidReasonDescription(ByVal reasonCode As String) As String
        Dim found As Boolean = False
        Dim localText As String
        localText = ""
        Dim dvDictionary As LocalCache.DictionaryListItems
        dvDictionary = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.VoidReasons, False, False)
        Dim di As LocalCache.DictionaryListItem

        For Each di In dvDictionary
            If di.ExternalID = reasonCode Then
                localText = di.Description
                Return di.Description
            End If
        Next di
        If Not found Then
            Return ""
        Else
            Return localText
        End If
    End Function
    ''' <summary>
    ''' Loads the wicstatuses reference table into a WicStatuses collection using the WIC status
    ''' mappings. It then filters to rows whose WicStatusCode equals the given code and returns the
    ''' first match's Description, or an empty string when none match.
    ''' </summary>
    Private Function GetWicCategoryDescription(ByVal wicCategoryCode As String) As String
        Dim wstatuses As New WIC.Common.WicStatuses
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        Dim locRef As New WIC.LocalCache.LocalReferenceData
        Try
            ' The collection is handed to GetData as its BusinessObjectCollection base type, and
            ' the search below reads from that same object.
            locRef.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.wicstatuses, WIC.Common.Mapping.WicStatusMapping.GetMappings(), DirectCast(wstatuses, DRALENIA.BPDS.BusinessObjectCollection), Nothing, False)
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("WicStatusCode", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, wicCategoryCode), DRALENIA.BPDS.DataAccess.ComparerType.And)
            ' The search result replaces the full list, so Count and the index below apply only to
            ' matching rows.
            wstatuses = wstatuses.Search(filters)
            If wstatuses.Count > 0 Then
                Return wstatuses(0).Description
            Else
                Return ""
            End If
        Catch e As Exception
            ' Errors go back to the caller. During form load they end up in the Load handler's
            ' HandleException.
            Throw (e)
        Finally
            wstatuses = Nothing
            filters = Nothing
            locRef = Nothing
        End Try
    End Function


    ''************************************************************************************
    '' <summary>
    '' function that handles the form load event.
    '' </summary>
    '' <param name="sender">
    '' 	[in] Form that fired the event
    '' </param>
    '' <param name="e">
    '' 	[in] Associated event arguments
    '' </param>
    '' <revisionHistory>
    '' <revision date="2/28/2003">Initial Class Version</revision>
    ''************************************************************************************
    Private Sub frmFoodInstrumentDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' The help path is the application base directory joined with a path chosen for the
        ' current application mode. A mode other than these three leaves HelpNamespace unchanged.
        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.IntegratedReleaseXP Then
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WinWIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.IntegratedReleaseXP)
        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.RegularReleaseXP Then
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WinWIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.RegularReleaseXP)

        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.NormalRelease Then
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WinWIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.RegularRelease)
        End If

        Dim rm As New WIC.Common.ResourceManager
        Try
            ' Loading the icon and filling the fields share one Try, so a failure in either is
            ' shown through HandleException with the form caption. The cursor is still reset
            ' afterwards.
            Me.Icon = rm.GetIcon(4131)
            'Populate food instrument data
            PopulateFoodInstrumentDisposition()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            rm = Nothing
        End Try
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub btnFoodItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFoodItems.Click
        Me.Cursor = Cursors.WaitCursor
        'This will raise the food item details screen for the enterd FI serial number
        Dim childForm As New frmFoodInstrumentItems
        Try
            ' The child form gets the serial number as displayed, trimmed, so it looks up items
            ' for the instrument currently shown.
            childForm.CheckNumber = lblSerialNumberText.Text.Trim
            childForm.ShowDialog()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            ' Disposing the modal child in Finally releases it even if setting CheckNumber or
            ' showing the dialog throws.
            childForm.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Bound to the Close button. Disposing the form closes it.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dispose()
    End Sub
    ''************************************************************************************
    '' <summary>
    '' This event handler dislpays reject information to the user.
    '' </summary>
    '' <param name="sender">
    '' 	[in] Form that fired the event
    '' </param>
    '' <param name="e">
    '' 	[in] Associated event arguments
    '' </param>
    '' <revisionHistory>
    '' <revision date="10/14/2004">Initial Class Version</revision>
    ''************************************************************************************
    Private Sub btnRejectInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRejectInfo.Click
        Me.Cursor = Cursors.WaitCursor
        'This will raise the reject information screen for the entered FI serial number
        Dim childForm As New frmFoodInstrumentRejection
        Try
            ' Like the food items button, this passes the trimmed serial number shown on this form
            ' to the rejection screen, then restores the cursor and disposes the child in Finally.
            childForm.CheckNumber = lblSerialNumberText.Text.Trim
            childForm.ShowDialog()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            childForm.Dispose()
        End Try

    End Sub

#End Region


End Class 'frmFoodInstrumentDetail
