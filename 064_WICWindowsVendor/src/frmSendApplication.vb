' Lets the user choose between a letter and an emailed invitation, and asks for an email address
' and an application survey only for an invitation. On load, the survey list is fetched as XML
' from the vendor service and bound to the combo, with letter selected and the invitation inputs
' disabled. The invitation radio enables or disables those inputs. OK checks the required fields
' and closes with OK, or raises a verification error; Cancel closes with Cancel.
Option Explicit On
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.Security
Imports Vendors = RALRIVEL.VQS.BusinessObjects

Public Class frmSendApplication
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private Sub rdoInvitation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoInvitation.CheckedChanged

        ' Choosing invitation clears both inputs so no earlier entry is carried over; leaving it
        ' disables them but keeps their values.
        If rdoInvitation.Checked = True Then
            lblEmailAddr.Enabled = True
            txtEmailAddr.Enabled = True
            txtEmailAddr.Text = ""

            lblApp.Enabled = True
            cboApplication.Enabled = True
            cboApplication.SelectedIndex = -1

        Else
            lblEmailAddr.Enabled = False
            txtEmailAddr.Enabled = False

            lblApp.Enabled = False
            cboApplication.Enabled = False

        End If

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim objRules As New Rules
        Dim objRM As New WIC.Common.ResourceManager

        Try
            ' The fields are required only for an invitation, so a letter always passes with no
            ' rules. Each empty field adds an error that uses the control's Tag as its label.
            If rdoInvitation.Checked Then
                If txtEmailAddr.Text.Length = 0 Then
                    objRules.Add(Rule.LevelTypeEnum.Error, objRM.GetString(10024D).Replace("{Control Label}", CType(txtEmailAddr.Tag, String)), "", CType(txtEmailAddr.Tag, String))
                End If

                If cboApplication.SelectedIndex = -1 Then
                    objRules.Add(Rule.LevelTypeEnum.Error, objRM.GetString(10024D).Replace("{Control Label}", CType(cboApplication.Tag, String)), "", CType(cboApplication.Tag, String))
                End If

            End If
            If objRules.Count = 0 Then
                DialogResult = System.Windows.Forms.DialogResult.OK

                Me.Close()
            Else
                ' The failing rules go to the catch, which shows them through HandleException with
                ' the form caption, and the dialog stays open.
                Throw New FormVerificationException(objRules)

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmSendApplication_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objSurveys As New Vendors.Surveys
        Dim xlt As New DRALENIA.BPDS.DataAccess.Translator

        ' The XML is translated into the surveys collection, which is bound below with Caption
        ' shown and SurveyId as the value.
        xlt.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices.GetApplicationSurveys, CType(objSurveys, Object))

        cboApplication.DataSource = objSurveys
        cboApplication.DisplayMember = "Caption"
        cboApplication.ValueMember = "SurveyId"

        ' Letter is the default, so the invitation inputs start disabled.
        rdoLetter.Checked = True

        lblEmailAddr.Enabled = False
        txtEmailAddr.Enabled = False

        lblApp.Enabled = False
        cboApplication.Enabled = False

    End Sub

End Class
