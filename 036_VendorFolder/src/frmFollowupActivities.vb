' Presents a dialog for choosing a follow-up activity type and its date. BindFollowupActivities
' fills the icon list from a filtered, ordered set of vendor administration dictionary entries,
' and InitializeInterface resets the date to today and starts a fresh FollowupActivity. Clicking
' OK or pressing Enter runs a permission check on the selected type, then Verify, which throws if
' any rule is broken. Only after both pass are the date and type copied into FollowupActivity and
' the item text into SelectedItemDescription, and the dialog result set to OK. Callers read the
' outcome through those two properties.
Imports WIC.Vendor
Imports WIC.Security
Imports WIC.Common
Imports WIC.Windows.Vendor
Imports DRALENIA.BPDS

Partial Public Class frmFollowupActivities

#Region " Private Variables "

    Private DictionaryListItems As WIC.LocalCache.DictionaryListItems
    Private mFollowupActivity As FollowupActivity = New FollowupActivity
    Private Resource As ResourceManager = New ResourceManager
    ''' <summary>
    ''' Shared by Verify and btnOK_Click. It is cleared before each verification so rules from an
    ''' earlier failed attempt do not pile up.
    ''' </summary>
    Private mBrokenRules As New Rules
    Private mInvAuditDescription As String = String.Empty
    Private Const ImageStartingIndex As Integer = 77
    Private Startindex As Integer = 1
    Private EndIndex As Integer = 74
    ''' <summary>
    ''' Held as a string but compared with the integer code from Asc, so the check depends on VB
    ''' converting "13" to a number.
    ''' </summary>
    Private Const EnterKey As String = "13"
    Private mSelectedTreeNode As WicTreeNode

#End Region

#Region " Constructors "

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region " Public Properties "

    Public Property SelectedItemDescription() As String
        Get
            Return mInvAuditDescription
        End Get
        Set(ByVal Value As String)
            mInvAuditDescription = Value
        End Set
    End Property

#End Region

#Region " Events "

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel leaves mFollowupActivity and SelectedItemDescription exactly as they were.
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor = Cursors.WaitCursor
        Try

            Dim datVendorEventPermissions As CheckVendorEventPermissions
            ' The permission check needs a selected type, so it is skipped when nothing is
            ' selected; Verify then reports the missing selection.
            If lvwFollowupActivityType.SelectedItems.Count > 0 Then

                datVendorEventPermissions = New CheckVendorEventPermissions(CType(lvwFollowupActivityType.SelectedItems(0).Tag, Integer), AccessLevelTypeEnum.Add, TreeNodeTypeEnum.CreateEvent, "Add", Me.Text)
                ' A denied permission returns with the dialog still open, and the Finally block
                ' still restores the cursor.
                If Not datVendorEventPermissions.CheckPermission() Then
                    Exit Sub
                End If
            End If
            mBrokenRules.Clear()
            ' Verify throws FormVerificationException on any broken rule, so the lines below run
            ' only for valid input. The exception goes to HandleException and the dialog stays
            ' open.
            Verify()
            mFollowupActivity.StartDate = CType(uccDateOfActivity.Value, Date)
            ' SelectedItems(0) exists here, because Verify would have thrown otherwise. Its Tag
            ' holds the ExternalID set in BindFollowupActivities.
            mFollowupActivity.Type = CType(lvwFollowupActivityType.SelectedItems(0).Tag, Integer)
            SelectedItemDescription = lvwFollowupActivityType.SelectedItems(0).Text
            DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmFollowupActivities_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter takes the same path as clicking OK, including the permission check and
        ' verification.
        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)
        End If
    End Sub

#End Region

#Region " Public Instance Properties "

    Public Property FollowupActivity() As FollowupActivity
        Get
            Return mFollowupActivity
        End Get
        Set(ByVal Value As FollowupActivity)
            mFollowupActivity = Value
        End Set
    End Property

    Public WriteOnly Property SelectedTreeNode() As WicTreeNode
        Set(ByVal Value As WicTreeNode)
            mSelectedTreeNode = Value
        End Set
    End Property

#End Region

#Region " Public Instance Methods "

    ''' <summary>
    ''' Resets the form for another use: rules and halo are cleared, the date becomes today, and the
    ''' FollowupActivity is replaced so earlier values do not carry over.
    ''' </summary>
    Public Sub InitializeInterface()
        mBrokenRules.Clear()
        ClearHalo()
        btnOK.Enabled = True
        btnCancel.Enabled = True
        uccDateOfActivity.Text = CStr(Date.Today)
        mFollowupActivity = New FollowupActivity
    End Sub

    Public Sub LoadIcons()
        BindFollowupActivities()
    End Sub

    Public Sub Verify()
        Try
            ClearHalo()
            mBrokenRules.Clear()

            ' Even when the list has no selection, focus moves to the date control rather than the
            ' list.
            If lvwFollowupActivityType.SelectedItems.Count = 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Halt, Resource.GetString(10122).Replace("{Control Label}", grpFollowupActivityType.Text), "", CStr(lvwFollowupActivityType.Tag))
                uccDateOfActivity.Focus()
            End If

            ' Exit Sub inside the Try still runs the Finally block, so the empty-date rule is
            ' thrown together with any missing-selection rule. The future-date check is skipped in
            ' that case.
            If uccDateOfActivity.Value Is DBNull.Value Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Halt, Resource.GetString(10032).Replace("{Control Label}", lblDateOfActivity.Text), "", CStr(uccDateOfActivity.Tag))
                Exit Sub
            End If

            ' Only dates after today are rejected; today itself passes.
            If Not uccDateOfActivity.Value Is DBNull.Value AndAlso CDate(uccDateOfActivity.Value) > Date.Today Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Halt, Resource.GetString(10056).Replace("Date", "The date"), "", CStr(uccDateOfActivity.Tag))
            End If


        Catch ex As Exception
            ' An unexpected error becomes a Halt rule, so the Finally block throws it as a
            ' verification failure.
            mBrokenRules.Add(Rule.LevelTypeEnum.Halt, ex.Message, "", "")
        Finally
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub

    Public Sub BindFollowupActivities()
        Dim lviFollowupActivities As ListViewItem = New ListViewItem
        Dim myResource As New ResourceManager
        Try
            Dim mySize As System.Drawing.Size
            Dim lii As WIC.LocalCache.DictionaryListItem

            mySize.Height = 32
            mySize.Width = 32

            lvwFollowupActivityType.LargeImageList = WIC.Windows.Vendor.EventFollowupUtilities.GetEventFollowupImageList(mySize)
            lvwFollowupActivityType.Clear()

            DictionaryListItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.VendorAdministration, False, False)
            ' Ascending SortValue order decides which entry is matched first when several entries
            ' share an ExternalID.
            DictionaryListItems.Sort("SortValue", DataAccess.SortDirection.Ascending)

            Dim imgIndex As Integer = ImageStartingIndex
            ' The outer loop walks the IDs from 1 to 74. For each ID, the inner loop adds the
            ' first dictionary entry with that ID that passes its Case and then exits. IDs not
            ' named in any Case never appear in the list.
            For i As Integer = Startindex To EndIndex
                lviFollowupActivities = New ListViewItem()
                For Each lii In DictionaryListItems
                    Select Case CType(lii.ExternalID, Integer)
                        Case 2, 5, 8, 9, 12, 13, 14, 15, 16, 17, 20, 23, 24, 25, 27, 28, 29, 30, 37, 38, 39, 41, 43, 45, 51, 54, 56, 57, 62, 63, 64, 65, 66, 67, 70, 71, 72, 73, 74
                            If lii.ExternalID = i Then
                                lviFollowupActivities.Text = lii.Description
                                ' The image index is the ExternalID minus one. For example,
                                ' ExternalID 12 shows image 11 of the list from
                                ' GetEventFollowupImageList.
                                lviFollowupActivities.ImageIndex = lii.ExternalID - 1
                                lviFollowupActivities.Tag = lii.ExternalID
                                lviFollowupActivities.SubItems.Add(CStr(lii.SortValue))
                                lvwFollowupActivityType.Items.Add(lviFollowupActivities)
                                imgIndex = imgIndex + 1
                                Exit For
                            End If
                        Case 4
                            If lii.ExternalID = i Then
                                ' ID 4 is offered only when ComplianceBuyEBT is true and ID 69
                                ' only when it is false, so at most one of the two can appear.
                                If WIC.LocalCache.BusinessRules.ComplianceBuyEBT() Then
                                    lviFollowupActivities.Text = lii.Description
                                    lviFollowupActivities.ImageIndex = lii.ExternalID - 1
                                    lviFollowupActivities.Tag = lii.ExternalID
                                    lviFollowupActivities.SubItems.Add(CStr(lii.SortValue))
                                    lvwFollowupActivityType.Items.Add(lviFollowupActivities)
                                    imgIndex = imgIndex + 1
                                    Exit For
                                End If
                            End If
                        Case 69
                            If Not WIC.LocalCache.BusinessRules.ComplianceBuyEBT() Then
                                If lii.ExternalID = i Then
                                    lviFollowupActivities.Text = lii.Description
                                    lviFollowupActivities.ImageIndex = lii.ExternalID - 1
                                    lviFollowupActivities.Tag = lii.ExternalID
                                    lviFollowupActivities.SubItems.Add(CStr(lii.SortValue))
                                    lvwFollowupActivityType.Items.Add(lviFollowupActivities)
                                    imgIndex = imgIndex + 1
                                    Exit For
                                End If
                            End If
                        Case 53
                            If lii.ExternalID = i Then
                                ' ID 53 produces two items with the same tag and image that differ
                                ' only by suffix. Choosing either one stores type 53 on OK.
                                lviFollowupActivities.Text = lii.Description & " - First Visit"
                                lviFollowupActivities.ImageIndex = lii.ExternalID - 1
                                lviFollowupActivities.Tag = lii.ExternalID
                                lviFollowupActivities.SubItems.Add(CStr(lii.SortValue))
                                lvwFollowupActivityType.Items.Add(lviFollowupActivities)
                            End If

                            If lii.ExternalID = i Then
                                Dim lviFollowupActivities53 As ListViewItem = New ListViewItem
                                lviFollowupActivities53.Text = lii.Description & " - Second Visit"
                                lviFollowupActivities53.ImageIndex = lii.ExternalID - 1
                                lviFollowupActivities53.Tag = lii.ExternalID
                                lviFollowupActivities53.SubItems.Add(CStr(lii.SortValue))
                                lvwFollowupActivityType.Items.Add(lviFollowupActivities53)
                                imgIndex = imgIndex + 1
                                Exit For
                            End If
                    End Select
                Next
            Next i
            ' The final display order comes from this comparer, not from the ID loop above.
            lvwFollowupActivityType.ListViewItemSorter = New WIC.Windows.Common.ListViewItemComparer(0)
            lvwFollowupActivityType.Sort()
        Catch ex As Exception
            ' On error a message box shows the text, and the list keeps whatever items were added
            ' before the failure.
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

    Private Sub frmFollowupActivities_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The help file is looked up in a help folder beside the application's base directory, and
        ' the form opens topic 13000.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & "..\help\Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "13000")
    End Sub

End Class
