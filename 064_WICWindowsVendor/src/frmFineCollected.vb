' Shows or records a fine collected for a vendor. On load, read mode locks the inputs, hides OK
' and fills the fields from the fine fetched for ParentId. Otherwise, OK or the Enter key calls
' Verify, which collects broken rules in mBrokenRules and throws FormVerificationException if
' there are any. If it passes, the form builds a Fine, sends its XML to SaveFine, translates the
' reply into a FollowupActivity stored in mOccurence, and closes with OK.
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports DRALENIA.BPDS
Imports WIC.Vendor
Imports DRALENIA.BPDS.DataAccess

Public Class frmFineCollected
    Inherits frmDialogBase

    ''' <summary>
    ''' Shared across Verify calls. It is cleared at the start of each one so rules from an earlier
    ''' OK click do not pile up.
    ''' </summary>
    Dim mBrokenRules As New DRALENIA.BPDS.Rules
    Const WindowTitle As String = "Fines Collected"
    Const CancelText As String = "Close"
    ''' <summary>
    ''' Compared with Asc of the typed character after CDbl conversion. Character code 13 is
    ''' carriage return, the Enter key.
    ''' </summary>
    Const EnterKey As String = "13"

    ''' <summary>
    ''' Puts the file name of Url after the Wic.ServicesURL setting, adding a slash if needed. For
    ''' example, setting "base" and Url "x/Fine.asmx" give "base/Fine.asmx".
    ''' </summary>
    Friend Function MapURL(ByVal Url As String) As String
        Dim ServicesURL As String

        ServicesURL = System.Configuration.ConfigurationManager.AppSettings("Wic.ServicesURL")

        If Not ServicesURL.EndsWith("/") Then ServicesURL &= "/"
        Return ServicesURL & System.IO.Path.GetFileName(Url)
    End Function

    Private Sub Initialize()

        Dim lxmlFine As String, leTran As Translator = New Translator
        Dim lboFine As Fine = New Fine

        Cursor = Cursors.WaitCursor

        Try
            ' Only read mode loads data. Other modes leave the fields empty for entry.
            If Mode = WIC.Windows.Common.FormModeTypeEnum.Read Then
                uccFineReceivedDate.Enabled = False
                umeFineCollected.Enabled = False
                btnOK.Visible = False
                btnCancel.Text = CancelText

                'Populate the fine activity form with the retrieve data
                lxmlFine = ServiceInstance.VendorServices.GetFine(ParentId)
                ' The cast is needed because fromXML fills a BusinessObject from the XML returned
                ' by GetFine.
                leTran.fromXML(lxmlFine, CType(lboFine, DRALENIA.BPDS.BusinessObject))
                uccFineReceivedDate.Text = CStr(lboFine.ReceivedDate)
                umeFineCollected.Text = CStr(lboFine.ReceivedAmount)
            End If
        Catch ex As Exception
            ' Load errors are reported and the dialog stays open.
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
            leTran = Nothing
        End Try
    End Sub

    Private Sub Verify()

        Dim lResourceManager As New WIC.Common.ResourceManager

        Cursor = Cursors.WaitCursor

        'Clear broken rules and halos before checking for a new set of broken rules 
        mBrokenRules.Clear()
        ClearHalo()

        Try

            ' An empty date control reports DBNull rather than a date.
            If uccFineReceivedDate.Value Is DBNull.Value Then

                mBrokenRules.Add(Rule.LevelTypeEnum.Standard, lResourceManager.GetString(10032D).Replace("{Control Label}", lblDateFineReceived.Text), String.Empty, CStr(uccFineReceivedDate.Tag))

            End If

            ' Val returns 0 for blank or non-numeric text, so those fail the same way as an amount
            ' of zero.
            If Val(umeFineCollected.Value) = 0 Then

                mBrokenRules.Add(Rule.LevelTypeEnum.Standard, lResourceManager.GetString(10032D).Replace("{Control Label}", lblFineCollected.Text), String.Empty, CStr(umeFineCollected.Tag))

            End If

            ' The future-date check runs only when a date is present. It compares against Today,
            ' so today's date passes.
            If uccFineReceivedDate.Value IsNot DBNull.Value Then

                If uccFineReceivedDate.Value > Today() Then

                    mBrokenRules.Add(Rule.LevelTypeEnum.Standard, lResourceManager.GetString(10126D), String.Empty, CStr(uccFineReceivedDate.Tag))

                End If

            End If
        Catch ex As Exception
            Throw (ex)
        Finally
            ' All broken rules are thrown together in one FormVerificationException, which
            ' btnOK_Click catches.
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If

            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub frmFineCollected_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Cursor = Cursors.WaitCursor

        'Register Vendor help file
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\Vendor.chm"

        Try
            'Set screen caption from constant window title
            Text = WindowTitle
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim lxmlActivity As String = String.Empty, lboFine As Fine = New Fine
        Dim leTran As Translator = New Translator
        Dim lboFollowupActivity As FollowupActivity = New FollowupActivity


        Cursor = Cursors.WaitCursor

        Try

            ' Verify throws on any broken rule, so a failed check builds and saves nothing.
            Verify()

            'Fine 
            lboFine.ReceivedDate = CDate(uccFineReceivedDate.Text)
            ' CInt rounds half to even, so 12.5 is stored as 12.
            lboFine.ReceivedAmount = CInt(umeFineCollected.Value)
            lboFine.VendorId = mOccurence.VendorId
            leTran.toXML(lboFine, lxmlActivity)

            'Persist Fine activity
            lxmlActivity = ServiceInstance.VendorServices.SaveFine(mOccurence.StartDate, mParentId, _
                                    mParentIsAnEvent, lxmlActivity)

            'translate the result to objects
            leTran.fromXML(lxmlActivity, CType(lboFollowupActivity, DRALENIA.BPDS.BusinessObject))

            'The result to objects
            mOccurence = lboFollowupActivity

            ' Setting DialogResult closes the modal dialog.
            DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
            ' Leaves DialogResult unset so the dialog stays open for correction. The Finally block
            ' still runs.
            Exit Sub
        Finally
            leTran = Nothing
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub frmFineCollected_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        ' Enter is ignored in read mode, where OK is hidden.
        If Asc(e.KeyChar) = CDbl(EnterKey) AndAlso Mode <> WIC.Windows.Common.FormModeTypeEnum.Read Then
            btnOK_Click(sender, e)
        End If

    End Sub
End Class
