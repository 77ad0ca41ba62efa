' Lets the user put a vendor on probation, or shows an existing probation read-only when the
' dialog is in view mode. On load it fills the reason list from the local dictionary cache. In
' view mode it then fetches the probation's XML from the vendor service, translates it into
' mProbation, and covers the list with a read-only grid of just that probation's reasons.
' Otherwise OK, or Enter through the key handler, runs Verify, builds a new Probation with one
' reason per selected item, saves it as XML through the service, and turns the returned XML into
' the FollowupActivity that becomes the dialog's occurrence. The reason list must be loaded before
' the grid is built, because the grid takes its rows from the list's items.
Option Explicit On 
Imports System.ComponentModel
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS
Imports System.Windows.Forms


Public Class frmProbation
    Inherits WIC.Windows.Vendor.frmDialogBase


#Region " Class Level Declarations "

    ''' <summary>
    ''' Grid subclass whose empty mouse overrides keep the base grid from running its own click
    ''' handling, and whose key preview always reports the key as not handled here.
    ''' </summary>
    Private Class MyDataGrid
        Inherits Common.DataGrid
        Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
            'Need to override this subroutine and pass it nothing to not get the erorr
            'that happens when propagating events to the parent container in the
            'customer windows control    
        End Sub
        Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
            'Need to override this subroutine and pass it nothing to not get the erorr
            'that happens when propagating events to the parent container in the
            'customer windows control    
        End Sub
        Protected Overrides Function ProcessKeyPreview(ByRef m As System.Windows.Forms.Message) As Boolean
            ' DO not process this keypress
            Return False
        End Function
    End Class

    'This is needed so I can prevent a cell from changing into a textbox when it is clicked
    'Call the base class for everythng but paint
    'In paint don't do anything
    Private Class MyDataGridTextBoxColumn
        Inherits DataGridTextBoxColumn

        ''' <summary>
        ''' All editing overrides below are empty, so no editor is ever opened or committed for this
        ''' column.
        ''' </summary>
        Protected Overrides Sub Abort(ByVal rowNum As Integer)
        End Sub


        ''' <summary>
        ''' With no Return statement, VB returns the default False.
        ''' </summary>
        Protected Overrides Function Commit(ByVal dataSource As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer) As Boolean
        End Function

        Protected Overrides Sub Edit(ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer, ByVal bounds As System.Drawing.Rectangle, ByVal [readOnly] As Boolean, ByVal instantText As String, ByVal cellIsVisible As Boolean)
        End Sub

        ''' <summary>
        ''' These size overrides return the defaults (0 and an empty Size), because no Return
        ''' statement sets a value.
        ''' </summary>
        Protected Overrides Function GetMinimumHeight() As Integer
        End Function

        Protected Overrides Function GetPreferredHeight(ByVal g As System.Drawing.Graphics, ByVal value As Object) As Integer
        End Function

        Protected Overrides Function GetPreferredSize(ByVal g As System.Drawing.Graphics, ByVal value As Object) As System.Drawing.Size
        End Function

        Protected Overrides Sub Paint(ByVal g As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer)
            'Do Nothing
        End Sub

        Protected Overrides Sub Paint(ByVal g As System.Drawing.Graphics, ByVal bounds As System.Drawing.Rectangle, ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer, ByVal alignToRight As Boolean)
            'do nothing
        End Sub

        Protected Overrides Sub Edit(ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer, ByVal bounds As System.Drawing.Rectangle, ByVal [readOnly] As Boolean)
        End Sub

        Protected Overrides Sub Edit(ByVal source As System.Windows.Forms.CurrencyManager, ByVal rowNum As Integer, ByVal bounds As System.Drawing.Rectangle, ByVal [readOnly] As Boolean, ByVal instantText As String)
        End Sub
    End Class

    ''' <summary>
    ''' Converts business objects to XML and back, both when loading in view mode and when saving on
    ''' OK.
    ''' </summary>
    Private mTranslator As New DataAccess.Translator
    ''' <summary>
    ''' Shared by every Verify call, which clears it first, so it only ever holds the rules from the
    ''' latest check.
    ''' </summary>
    Private mBrokenRules As New Rules
    ''' <summary>
    ''' Filled only in view mode, from the service XML. LoadReasonsInReadonlyMode reads its Reasons
    ''' collection.
    ''' </summary>
    Private mProbation As New WIC.Vendor.Probation
    Private Const Title As String = "Probation"
    ''' <summary>
    ''' Compared in the key handler with the Asc result, where the string converts to the number 13,
    ''' the code of the Enter key.
    ''' </summary>
    Private Const EnterKey As String = "13"
#End Region

    Private Sub Initialize()
        Try
            Dim xmlData As String
            Dim resMgr As New ResourceManager

            Icon = resMgr.GetIcon(4098D)

            LoadProbationReasons()

            ' View mode shows a saved probation. Any other mode starts a new one.
            If mFormMode = WIC.Windows.Common.FormModeTypeEnum.VIEW Then
                xmlData = ServiceAgents.ServiceInstance.VendorServices.GetProbation(mOccurence.OccurenceID)
                mTranslator.fromXML(xmlData, CType(mProbation, DRALENIA.BPDS.BusinessObject))
                lblStartDateDisplay.Text = mProbation.StartDate.ToString("MM/dd/yyyy")
                uccEndDate.Value = mProbation.EndDate
                LoadReasonsInReadonlyMode()
                ' The end date cannot be edited once a probation has been saved.
                uccEndDate.Enabled = False
            Else
                ' Matches btnOK_Click, which saves Date.Today as the start date.
                lblStartDateDisplay.Text = Today.ToString("MM/dd/yyyy")
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub LoadProbationReasons()
        Dim ProbationReasons As LocalCache.DictionaryListItems
        ProbationReasons = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.ProbationReason, False, False)
        Try
            With lstProbationReasons
                ' A new BindingContext gives the list its own currency manager, so its position is
                ' not shared with other controls bound to the same cached list.
                .BindingContext = New BindingContext
                .DataSource = ProbationReasons
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                ' Clears the default first-item selection, so Verify can tell when the user has
                ' picked no reason.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex
        Finally
            ProbationReasons = Nothing
        End Try
    End Sub
    Private Sub Verify()
        Dim ResMgr As New ResourceManager

        Try
            ' Collects every broken rule before throwing, so the user sees all the problems at
            ' once rather than only the first.
            mBrokenRules.Clear()

            If uccEndDate.Value Is DBNull.Value Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Fatal, ResMgr.GetString(10032D).Replace("{Control Label}", lblEndDate.Text), "", "uccEndDate")
            ElseIf uccEndDate.Value < Today Then
                ' The message template gets the word "date" removed and its placeholders replaced
                ' with the end and start date labels.
                mBrokenRules.Add(Rule.LevelTypeEnum.Fatal, ResMgr.GetString(10610D).Replace("date", "").Replace("{0} ", lblEndDate.Text).Replace("{1} ", lblStartDate.Text), "", "uccEndDate")
            End If
            If lstProbationReasons.SelectedItems.Count = 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Fatal, ResMgr.GetString(10603D).Replace("{0}", grpReasons.Text), "", "lstProbationReasons")
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ResMgr = Nothing
        End Try

        ' Placed after the Try, so the rules raised in it leave as one FormVerificationException
        ' that carries all of them. btnOK_Click's handler catches it before DialogResult is set,
        ' so the dialog stays open.
        If mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(mBrokenRules)
        End If
    End Sub

    Private Sub LoadReasonsInReadonlyMode()
        Dim TableStyle As New DataGridTableStyle
        Dim Reasons As LocalCache.DictionaryListItems
        Dim Col1 As frmProbation.MyDataGridTextBoxColumn
        Reasons = New LocalCache.DictionaryListItems

        Try
            ' The grid is placed exactly over the hidden list, so only the saved reasons show,
            ' with no selection to change.
            lstProbationReasons.Visible = False
            Col1 = New frmProbation.MyDataGridTextBoxColumn
            Col1.MappingName = "Description"
            Col1.HeaderText = "Description"
            Col1.ReadOnly = True
            ' The column is 25 pixels narrower than the list; a 200-pixel list gives a 175-pixel
            ' column.
            Col1.Width = lstProbationReasons.Width - 25
            With TableStyle
                ' The grid applies this style only when the name matches the bound list's name.
                .MappingName = "DictionaryListItems"
                .ReadOnly = True
                .RowHeadersVisible = False
                .GridColumnStyles.Add(Col1)
            End With
            With DataGrid1
                .AllowNavigation = False
                .Visible = True
                .Size = lstProbationReasons.Size
                .Location = lstProbationReasons.Location
                .ReadOnly = True
                .BindingContext = New BindingContext
                .TableStyles.Add(TableStyle)
                .Mode = Common.SelectionMode.Normal
                .CaptionVisible = False
                .AllowSorting = False
                .TabStop = False
            End With

            Dim i, j As Integer
            ' Walks the list in dictionary order and adds an item once if any saved reason code
            ' matches its ExternalID. Exit For stops repeated codes from adding the item twice.
            ' For list codes A, B, C and saved codes C, A, the grid shows A then C.
            For i = 0 To lstProbationReasons.Items.Count - 1
                For j = 0 To mProbation.Reasons.Count - 1
                    If mProbation.Reasons(j).ReasonCode = lstProbationReasons.Items(i).ExternalID Then
                        Reasons.Add(lstProbationReasons.Items(i))
                        Exit For
                    End If
                Next
            Next

            grpReasons.Controls.Add(DataGrid1)
            DataGrid1.DataSource = Reasons
            DataGrid1.Visible = True

        Catch ex As Exception
            Throw ex
        Finally
            ' Drops only the local reference. The grid's DataSource still holds the list.
            Reasons = Nothing
        End Try
    End Sub

    Private Sub frmProbation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' The help file path is relative to the application folder, and the keyword is a topic ID
        ' inside it.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "47501")
        Me.Text = Title

        Try
            Initialize()

            If mFormMode = WIC.Windows.Common.FormModeTypeEnum.VIEW Then
                btnOk.Visible = False
                btnCancel.Visible = False
                btnClose.Visible = True
            Else
                btnOk.Visible = True
                btnCancel.Visible = True
                btnClose.Visible = False
            End If

            ' Only view mode shows Close, so only then does Escape close the dialog.
            If (btnClose.Enabled And btnClose.Visible) Then
                Me.CancelButton = btnClose
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim Probation As WIC.Vendor.Probation
        Dim Reason As WIC.Vendor.ProbationReason
        Dim VendorMgr As WIC.Vendor.VendorManager
        Dim xmlData As String = String.Empty
        Dim ResMgr As New ResourceManager

        VendorMgr = New WIC.Vendor.VendorManager
        Reason = Nothing
        Dim Followup As New WIC.Vendor.FollowupActivity

        Try
            ' Throws FormVerificationException on bad input, so nothing is saved or built until
            ' the checks pass.
            Verify()

            Probation = New WIC.Vendor.Probation
            Probation.Reasons = New WIC.Vendor.ProbationReasons
            Probation.VendorId = mVendorInfo.Vendor.VendorId
            Probation.EndDate = CType(uccEndDate.Value, Date)
            Probation.StartDate = Date.Today

            'Go thru the reason selected and create the reason object and add to the reason collecyions
            Dim i As Integer
            ' Each selected list item becomes one ProbationReason for the vendor, keyed by its
            ' ExternalID.
            For i = 0 To lstProbationReasons.SelectedItems.Count - 1
                Reason = New WIC.Vendor.ProbationReason
                Reason.VendorId = mVendorInfo.Vendor.VendorId
                Reason.ReasonCode = CStr(lstProbationReasons.SelectedItems(i).ExternalID)
                Probation.Reasons.Add(Reason)
            Next

            'Call the mtranslator to convert the busienss object to XML
            mTranslator.toXML(Probation, xmlData)
            'Call the SAVEPROBATION, returns occurrence.toXML
            xmlData = ServiceAgents.ServiceInstance.VendorServices.SaveProbation(mOccurence.StartDate, mParentId, mParentIsAnEvent, xmlData)
            'Unmarhal the xmlDaata returned i.e. populate the Occureence object (client side) from the XML data returned
            mTranslator.fromXML(xmlData, CType(Followup, DRALENIA.BPDS.BusinessObject))
            ' The saved follow-up replaces the dialog's occurrence, so the caller can read it
            ' after the dialog closes with OK.
            mOccurence = Followup
            ' Setting DialogResult closes the modal dialog.
            DialogResult = System.Windows.Forms.DialogResult.OK
        Catch Ex As Exception
            HandleException(Ex, Me.Text)
        Finally
            ResMgr = Nothing
        End Try
        ' Placed after End Try, but it still runs on failure, because the Catch handles the
        ' exception.
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub frmProbation_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Releases the form's helper objects when the dialog closes.
        mBrokenRules = Nothing
        mTranslator = Nothing
    End Sub
   
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' KeyPreview is on, so Enter typed in any control reaches here and runs the OK path when OK is shown.
    ''' </summary>
    Private Sub frmProbation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case Asc(e.KeyChar)
            Case EnterKey
                If btnOk.Visible Then
                    ' Runs the same Verify and save path as clicking OK.
                    btnOK_Click(sender, e)
                End If
        End Select
    End Sub

    Public Sub New(ByVal vendorInfo As WIC.Vendor.VendorInfo)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        mVendorInfo = vendorInfo
    End Sub

End Class
