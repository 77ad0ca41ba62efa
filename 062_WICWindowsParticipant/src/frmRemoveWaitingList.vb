' Asks the user to pick a waiting-list removal reason. On load, the combo box is filled from the
' cached removal-reason list, sorted by description, with nothing selected. OK runs Verify, which
' throws a FormVerificationException if no reason is chosen. Only if Verify passes is DialogResult
' set to Yes, and then ReasonRemoved can be read.
#Region " Imports "

Imports WIC.Common
Imports WIC.LocalCache.Dictionary
Imports DRALENIA.BPDS

#End Region

Partial Public Class frmRemoveWaitingList

#Region " Class Level Variables "

    Private mBrokenRules As New Rules

#End Region

#Region " Properties "

    Public ReadOnly Property ReasonRemoved() As Char
        Get
            ' Takes the first character of the selected ExternalID, so it needs a selection.
            Return CType(cboReasonRemoved.SelectedValue.ToString(), Char)
        End Get
    End Property

#End Region

#Region " Private Methods "

    Private Sub Verify()
        Dim resourceMgr As New ResourceManager

        Try
            ' Cleared first so rules from an earlier OK click don't linger.
            mBrokenRules.Clear()
            ClearHalo()
            ' Text typed into the box that matches no item leaves SelectedValue empty, so both
            ' checks are needed.
            If cboReasonRemoved.Text.Trim = String.Empty OrElse cboReasonRemoved.SelectedValue Is Nothing Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, resourceMgr.GetString(10041).Replace("{Control Label}", lblReasonRemoved.Text), _
                                               "", CType(cboReasonRemoved.Tag, String))
            End If

        Catch ex As Exception
            ' An unexpected error becomes a rule and reaches the caller as a verification failure.
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            resourceMgr = Nothing
            If mBrokenRules.Count > 0 Then
                ' Throwing in Finally covers rules added by the Catch too.
                Throw (New FormVerificationException(mBrokenRules))
            End If
        End Try
    End Sub

    Private Sub BindReasonRemoved()
        Dim Items As WIC.LocalCache.DictionaryListItems = WIC.LocalCache.Dictionary.GetList(DictionaryCategoryEnum.WaitingListRemovalReason, False, False)

        Items.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.ASCENDING)

        With cboReasonRemoved
            ' A fresh BindingContext keeps this combo's position separate from other controls.
            .BindingContext = New BindingContext()
            .DataSource = Items
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
            ' Starts empty so the user must choose a reason.
            .SelectedIndex = -1
        End With

        Items = Nothing
    End Sub

#End Region

#Region " Event Handlers "

    Private Sub frmRemoveWaitingList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        'Help
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"

        Try
            BindReasonRemoved()

        Catch ex As Exception

            Me.HandleException(ex, Me.Text)

        End Try

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Verify()
            Me.DialogResult = DialogResult.Yes
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

End Class
