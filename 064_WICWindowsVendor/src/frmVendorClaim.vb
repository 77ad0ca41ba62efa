''' <summary>
''' Lets a user record a claim against a vendor by picking a claim date and ticking one or more of
''' the vendor's violations, or view a claim read-only. On load, add mode fills the violations grid
''' from the vendor services for the vendor in mOccurence. View-only mode locks the date and the
''' grid and hides OK. Pressing OK, by click or by Enter, runs Verify first, which throws a
''' FormVerificationException listing every broken rule and so stops the save. Otherwise the claim
''' and the ticked items are written as XML by Translator and sent to SaveVendorClaim, and the
''' returned vendor event XML replaces mOccurence before the dialog closes with OK.
''' </summary>
Public Class frmVendorClaim

#Region " Class Level Variables "

    Private mTranslator As New DRALENIA.BPDS.DataAccess.Translator 'the translator
    Private BrokenRules As New DRALENIA.BPDS.Rules 'The broken rules 
    ''' <summary>
    ''' Built fresh on each OK and set to Nothing in btnOK_Click's Finally, so it holds nothing
    ''' between saves.
    ''' </summary>
    Private mVendorClaim As WIC.Vendor.VendorClaim 'The vendor we are adding
    Private mVendorClaimItem As WIC.Vendor.VendorClaimItem 'VendorClaim Items
    Private Const mFormTitle As String = "Vendor Claim"
    ''' <summary>
    ''' Compared with Asc of the pressed key, so character code 13 (Enter) acts like clicking OK.
    ''' </summary>
    Private Const EnterKey As String = "13"

#End Region

#Region " Form Methods "
    ''' <summary>
    ''' Initialize Form
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Initialize()
        Try
            Me.Text = mFormTitle
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Verify User input
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Verify()

        Dim rm As New WIC.Common.ResourceManager
        Me.Cursor = Cursors.WaitCursor

        ' clear the broken rules and previous halos
        If BrokenRules Is Nothing Then BrokenRules = New DRALENIA.BPDS.Rules
        ' Cleared so that rules from an earlier failed OK don't carry into this pass; the line
        ' above recreates the list when a passing Verify has set it to Nothing.
        BrokenRules.Clear()
        ClearHalo()

        Try
            ' An empty date arrives as DBNull and gets resource string 10032, with {Control Label}
            ' replaced by the label's text; the date is compared with today only when it is
            ' present.
            If uccClaimDate.Value Is DBNull.Value Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, rm.GetString(10032).Replace("{Control Label}", lblDate.Text), "", CType(uccClaimDate.Tag, String))
            ElseIf uccClaimDate.Value > Date.Today Then
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, "Date entered must be less than or equal to today’s date", "", "ClaimDate")
            End If


            ' An empty grid and a grid with no ticked row add the same rule, so a claim always
            ' needs at least one ticked violation.
            If dgvViolations.Rows.Count > 0 Then
                Dim violationSelected As Boolean = False
                For Each row As DataGridViewRow In dgvViolations.Rows
                    ' One ticked row is enough, so the loop stops at the first.
                    If row.Cells("SelectCheckbox").Value = True Then
                        violationSelected = True
                        Exit For
                    End If
                Next
                If Not violationSelected Then
                    BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, "At least one violation must be selected", "", CType(dgvViolations.Tag, String))
                End If
            Else
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, "At least one violation must be selected", "", CType(dgvViolations.Tag, String))
            End If
            
        Catch ex As Exception
            ' Any error raised while checking becomes a broken rule instead of escaping, so the
            ' Finally below still throws the verification exception.
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, ex.Message, "", "")
        Finally
            rm = Nothing
            'If any broken rules have occurred, make sure the user stays on the 
            'form until all broken rules are resolved
            If BrokenRules.Count > 0 Then
                Me.Focus()
                Throw New DRALENIA.BPDS.FormVerificationException(BrokenRules)
            Else
                ' Dropped on success; the Nothing check at the start of Verify builds a new list
                ' next time.
                BrokenRules = Nothing
            End If
        End Try

    End Sub
#End Region

#Region " Form Event Handlers "

    Private Sub frmVendorClaim_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter saves only while OK is visible, so in view-only mode the key does nothing.
        If Asc(e.KeyChar) = EnterKey AndAlso btnOK.Visible Then
            btnOK_Click(sender, e)
        End If
    End Sub

    Private Sub frmVendorClaim_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' Initialize the Help Provider
        HelpProvider1.HelpNamespace = String.Concat(System.AppDomain.CurrentDomain.BaseDirectory, "..\help\Vendor.chm")

        Try

            Initialize()


            If IsAdd Then
                uccClaimDate.Value = Date.Today
                dgvViolations.ReadOnly = False
                dgvViolations.AutoGenerateColumns = False

                Dim objVendorClaimDS As New DataSet

                ' With AutoGenerateColumns off, the grid keeps its designed columns, and the rows
                ' of the dataset's first table bind to them.
                objVendorClaimDS = ServiceAgents.ServiceInstance.VendorServices.AddVendorClaimAssociatedViolations(mOccurence.VendorId)

                dgvViolations.DataSource = Nothing

                ' When the vendor has no violations, the grid stays unbound and empty, and Verify
                ' will then reject OK.
                If objVendorClaimDS.Tables(0).Rows.Count > 0 Then
                    dgvViolations.DataSource = objVendorClaimDS.Tables(0)
                    dgvViolations.Columns.Item("SelectCheckbox").Visible = True
                    dgvViolations.Columns.Item("ViolationDate").Visible = True
                    dgvViolations.Columns.Item("Description").Visible = True
                    ' Shows violation dates as month/day/four-digit year.
                    dgvViolations.Columns.Item("ViolationDate").DefaultCellStyle.Format = "MM/dd/yyyy"

                End If

                btnCancel.Text = "Cancel"
                btnOK.Visible = True

            ElseIf IsViewOnly Then
                uccClaimDate.ReadOnly = True
                btnOK.Visible = False
                btnCancel.Text = "Close"
                dgvViolations.ReadOnly = True
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Dim xmlVendorClaim As String = String.Empty
        Dim xmlVendorClaimItems As String = String.Empty
        Dim xmlVendorClaimEvent As String = String.Empty
        Dim mNewVendorClaimEvent As String = String.Empty
        Dim tVendorClaimTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Dim mVendorClaimEvent As New WIC.Vendor.VendorEvent


        Try

            ' Perform any validation of the user input.  If validation
            ' fails an DRALENIA.BPDS.FormVerificationException will be thrown
            Verify()

            mVendorClaim = New WIC.Vendor.VendorClaim

            mVendorClaim.ClaimDate = uccClaimDate.Value
            mVendorClaim.VendorID = mOccurence.VendorId

            Dim tRow As DataGridViewRow = Nothing

            Dim mVendorClaimItems As New WIC.Vendor.VendorClaimItems


            ' Each ticked row becomes one item carrying the claim date and that row's ViolationID;
            ' unticked rows are skipped, so three ticks give three items.
            For i As Integer = 0 To dgvViolations.Rows.Count - 1
                If dgvViolations.Rows(i).Cells("SelectCheckbox").Value = True Then
                    mVendorClaimItem = New WIC.Vendor.VendorClaimItem
                    mVendorClaimItem.ClaimDate = uccClaimDate.Value
                    mVendorClaimItem.ViolationID = CInt(dgvViolations.Rows(i).Cells("ViolationID").Value)
                    mVendorClaimItems.Add(mVendorClaimItem)
                End If
            Next

            tVendorClaimTranslator.toXML(mVendorClaim, xmlVendorClaim)

            Dim tCollTranslator As New DRALENIA.BPDS.DataAccess.Translator
            tCollTranslator.toXML(mVendorClaimItems, xmlVendorClaimItems)

            ' Claim and items go as separate XML strings, together with the occurrence's start
            ' date and description; the reply is vendor event XML.
            mNewVendorClaimEvent = CType(ServiceAgents.ServiceInstance.VendorServices.SaveVendorClaim(mOccurence.StartDate, mOccurence.Description, xmlVendorClaim, xmlVendorClaimItems), String)

            tVendorClaimTranslator.fromXML(mNewVendorClaimEvent, mVendorClaimEvent)
            mOccurence = mVendorClaimEvent
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally

            ' Cleared whether the save succeeded or failed.
            mVendorClaim = Nothing
            mVendorClaimItem = Nothing
            Me.Cursor = Cursors.Default


        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub dgvViolations_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If dgvViolations.Columns.Item(e.ColumnIndex).CellType.Name = "DataGridViewCheckBoxCell" Then

        End If
    End Sub

#End Region

End Class
