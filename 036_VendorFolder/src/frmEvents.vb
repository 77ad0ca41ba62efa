' Lets the user pick a vendor event type from an icon list, give it a date and a description, and
' returns them through the VendorEvent and SelectedItemDescription properties with DialogResult
' OK. BindEventIcons fills the list from the cached vendor event type dictionary, and each item's
' Tag holds its ExternalID, which the selection handler and btnOK_Click read back.
' InitializeInterface resets the inputs and replaces the VendorEvent instance. btnOK_Click first
' checks permission for the selected type, then calls Verify, and copies values into the event
' only if Verify does not throw.
Imports WIC.LocalCache.Dictionary

Public Class frmEvents
    Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region " Windows Form Designer generated code "

#End Region

#Region "Variable Declaration"

    ''' <summary>
    ''' Written only by btnOK_Click after a successful Verify, and replaced with a new instance by
    ''' InitializeInterface, so a caller holding the old reference keeps the old values.
    ''' </summary>
    Private mVendorEvent As New WIC.Vendor.VendorEvent
    Private DictionaryListItems As New WIC.LocalCache.DictionaryListItems
    Private mResourceManager As New WIC.Common.ResourceManager
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' Backing store for SelectedItemDescription, set to the same trimmed text that goes into the
    ''' event's Description.
    ''' </summary>
    Private mInvAuditDescription As String = String.Empty
    ''' <summary>
    ''' Kept as a string and compared against the numeric result of Asc, so VB converts between them
    ''' at run time; 13 is the carriage return character code.
    ''' </summary>
    Private Const EnterKey As String = "13"

#End Region

#Region "Properties"
    Public Property VendorEvent() As WIC.Vendor.VendorEvent
        Get
            Return mVendorEvent
        End Get
        Set(ByVal Value As WIC.Vendor.VendorEvent)
            mVendorEvent = Value
        End Set
    End Property

    Public Property SelectedItemDescription() As String
        Get
            Return mInvAuditDescription
        End Get
        Set(ByVal Value As String)
            mInvAuditDescription = Value
        End Set
    End Property

#End Region

#Region "Public Methods"
    Private Sub frmEvents_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The help file path is relative to the application's base directory, one folder up in
        ' help.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "13200")
    End Sub

    Private Sub LvwVendorEvents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LvwVendorEvents.SelectedIndexChanged
        Dim lstItem As System.Windows.Forms.ListView.SelectedListViewItemCollection
        If LvwVendorEvents.SelectedItems.Count > 0 Then
            lstItem = LvwVendorEvents.SelectedItems

            Dim id As String

            ' The Tag holds the dictionary ExternalID set in BindEventIcons; here it is read as a
            ' string and compared with the number 53 through VB's implicit conversion.
            id = lstItem(0).Tag

            If id = 53 Then
                'Special case for first time vendor OK set description to FT Vendor OK
                txtEventDescription.Text = LvwVendorEvents.SelectedItems(0).Text
            Else
                txtEventDescription.Text = GetListItemDescription(DictionaryCategoryEnum.VendorEventType, id, False)
            End If
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim VendorEventForm As New frmEvents
        Dim perm As WIC.Windows.Vendor.CheckVendorEventPermissions
        Me.Cursor = Cursors.WaitCursor

        Try

            If LvwVendorEvents.SelectedItems.Count > 0 Then
                perm = New WIC.Windows.Vendor.CheckVendorEventPermissions(LvwVendorEvents.SelectedItems(0).Tag, WIC.Security.AccessLevelTypeEnum.Update, WIC.Windows.Vendor.TreeNodeTypeEnum.InterventionGeneric, "Add", Me.Text)
                If Not perm.CheckPermission Then
                    ' Leaving inside Try still runs Finally, so the wait cursor is restored and
                    ' DialogResult stays unset.
                    Exit Sub
                End If
            End If

            mBrokenRules.Clear()
            ' Verify reports problems by throwing FormVerificationException, which skips the
            ' assignments below and lands in the Catch, so the dialog stays open.
            Me.Verify()

            mVendorEvent.Type = LvwVendorEvents.SelectedItems(0).Tag
            mVendorEvent.StartDate = CDate(uccEventDate.Value)
            mVendorEvent.Description = txtEventDescription.Text.Trim
            SelectedItemDescription = txtEventDescription.Text.Trim

            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub frmEvents_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        'Detect if the key pressed is the carriage return key
        If Asc(e.KeyChar) = EnterKey Then
            ' Reuses the OK path, so Enter runs the same permission check and verification as
            ' clicking OK; the KeyPressEventArgs is passed as the plain EventArgs parameter.
            btnOK_Click(sender, e)

        End If
    End Sub
    Public Sub InitializeInterface()

        mBrokenRules.Clear()
        Me.ClearHalo()

        uccEventDate.Enabled = True
        txtEventDescription.Enabled = True

        uccEventDate.Text = Date.Today
        txtEventDescription.Text = String.Empty
        ' A fresh event object is created so values from an earlier use of the dialog are not
        ' carried over.
        mVendorEvent = New WIC.Vendor.VendorEvent

    End Sub

    Public Sub LoadIcons()
        BindEventIcons()
    End Sub

    Public Sub Verify()
        Me.Cursor = Cursors.WaitCursor

        Try
            'Current transaction date should be less than or equal to today
            Me.ClearHalo()
            mBrokenRules.Clear()
            ' Rules are collected rather than stopping at the first failure, so one exception can
            ' report every empty or invalid field at once.
            If txtEventDescription.Text.Trim.Length = 0 Then
                mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error0, mResourceManager.GetString(10032D).Replace("{Control Label}", lblEventDescription.Text), "", txtEventDescription.Tag))
                Me.txtEventDescription.Focus()
            End If

            If Me.LvwVendorEvents.SelectedItems.Count = 0 Then
                mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error0, mResourceManager.GetString(10122D).Replace("{Control Label}", grpEventType.Text), "", LvwVendorEvents.Tag))
            End If

            ' A missing date is checked before the comparison, so CDate is never applied to
            ' DBNull.
            If uccEventDate.Value Is DBNull.Value Then
                mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error0, mResourceManager.GetString(10032D).Replace("{Control Label}", lblDateOfEvent.Text), "", uccEventDate.Tag))
            ElseIf (uccEventDate.Value IsNot DBNull.Value AndAlso CDate(uccEventDate.Value) > Date.Today) Then
                ' The resource message text has "Date" swapped for "The date" before it is shown.
                mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error0, mResourceManager.GetString(10056D).Replace("Date", "The date"), "", uccEventDate.Tag))
            End If

            ' Return inside Try still runs Finally, which is where any collected rules are turned
            ' into the thrown exception.
            Return

        Catch ex As Exception
            ' An unexpected error becomes one more rule, so callers see it as a
            ' FormVerificationException like the other failures.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error0, ex.Message, "", "")
        Finally
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region " Private Methods "
    Public Sub BindEventIcons()

        Try

            '*********Populating the data in the list of events in the list view with icons.

            Dim lstItem As New System.Windows.Forms.ListViewItem
            ' Clear removes all existing items (and columns) so repeated calls do not duplicate
            ' entries.
            LvwVendorEvents.Clear()

            Dim imageSize As New System.Drawing.Size
            imageSize.Height = 32
            imageSize.Width = 32
            LvwVendorEvents.LargeImageList = WIC.Windows.Vendor.EventFollowupUtilities.GetEventFollowupImageList(imageSize)
            DictionaryListItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.VendorEventType, False, False)

            DictionaryListItems.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            ' The outer loop over IDs 1 to 73 scans the whole dictionary list once per ID, so
            ' items are added in ExternalID order; IDs above 73 or not named in the cases below
            ' are never shown.
            For i As Integer = 1 To 73
                For Each mVendorEventsLookup As WIC.LocalCache.DictionaryListItem In DictionaryListItems
                    If mVendorEventsLookup.ExternalID = i Then
                        lstItem = New System.Windows.Forms.ListViewItem
                        Select Case CInt(mVendorEventsLookup.ExternalID)
                            Case 3, 7, 8, 10, 11, 12, 18, 19, 21, 22, 23, 40, 42, 44, 51, 52, 55, 57, 59, 60, 72
                                lstItem.Text = mVendorEventsLookup.Description
                                ' Icons are indexed from zero while IDs start at one, so
                                ' ExternalID 3 uses image index 2 in the image list.
                                lstItem.ImageIndex = mVendorEventsLookup.ExternalID - 1
                                lstItem.Tag = mVendorEventsLookup.ExternalID
                                lstItem.SubItems.Add(mVendorEventsLookup.SortValue)
                                LvwVendorEvents.Items.Add(lstItem)
                            Case 4
                                ' Type 4 is shown only when ComplianceBuyEBT is True and type 68
                                ' only when it is False, so at most one of the two appears.
                                If WIC.LocalCache.BusinessRules.ComplianceBuyEBT = True Then
                                    lstItem.Text = mVendorEventsLookup.Description
                                    lstItem.ImageIndex = mVendorEventsLookup.ExternalID - 1
                                    lstItem.Tag = mVendorEventsLookup.ExternalID
                                    lstItem.SubItems.Add(mVendorEventsLookup.SortValue)
                                    LvwVendorEvents.Items.Add(lstItem)
                                End If
                            Case 68
                                If WIC.LocalCache.BusinessRules.ComplianceBuyEBT = False Then
                                    lstItem.Text = mVendorEventsLookup.Description
                                    lstItem.ImageIndex = mVendorEventsLookup.ExternalID - 1
                                    lstItem.Tag = mVendorEventsLookup.ExternalID
                                    lstItem.SubItems.Add(mVendorEventsLookup.SortValue)
                                    LvwVendorEvents.Items.Add(lstItem)
                                End If
                            Case 53 'First Time Vendor
                                lstItem.Text = mVendorEventsLookup.Description & " - First Visit"
                                lstItem.ImageIndex = mVendorEventsLookup.ExternalID - 1
                                lstItem.Tag = mVendorEventsLookup.ExternalID
                                lstItem.SubItems.Add(mVendorEventsLookup.SortValue)
                                LvwVendorEvents.Items.Add(lstItem)
                        End Select
                    End If
                Next
            Next

            ' The final order comes from this comparer, replacing the ExternalID order in which
            ' items were added.
            LvwVendorEvents.ListViewItemSorter = New WIC.Windows.Common.ListViewItemComparer(0)
            LvwVendorEvents.Sort()

        Catch ex As Exception
            ' Errors are shown and swallowed, so the list can be left partly filled.
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region
End Class
