' Load reads the agency with mAgencyId through GetAgency, translates the returned XML into mAgency
' and copies its fields into the controls. On OK, Verify runs first, then the trimmed control
' values are written back to mAgency, which is sent as XML to SaveAgency. The XML the service
' returns is translated back into mAgency. Any exception, including a failed verification, goes to
' HandleException and leaves DialogResult unset.
Imports vbRules = DRALENIA.BPDS.Rule
Imports WIC.Common
Imports WIC.ServiceAgents

''' <summary>
''' Agency-wide settings that every clinic of the agency uses: the fair hearing officer named on
''' participant notices, and whether a participant's medical clinic and medical provider are
''' required. The agency is loaded and saved through the system service.
''' </summary>
Public Class frmAgencySettings
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private mAgencyId As String
    Private mAgency As WIC.Utilities.Agency
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mResourceManager As New WIC.Common.ResourceManager

    Private Const WindowTitle As String = "Agency Settings"

    ''' <summary>
    ''' Must be set before the form is shown; Load reads the agency with this id.
    ''' </summary>
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

#Region " Methods "
    Private Sub OnSetControlValues()
        ' The label shows the agency id and name joined by " - "; neither is editable here.
        lblAgencyValue.Text = mAgency.AgencyId & " - " & mAgency.Name
        txtFairHearingOfficerName.Text = mAgency.FairHearingOfficerName
        txtFairHearingOfficerTelephone.Text = mAgency.FairHearingOfficerTelephone
        chkRequireClinic.Checked = mAgency.IsRequireClinic
        chkRequireProvider.Checked = mAgency.IsRequireProvider
    End Sub

    Private Sub OnGetControlValues()
        With mAgency
            ' Trimming means text made only of spaces is saved as an empty name or telephone.
            .FairHearingOfficerName = txtFairHearingOfficerName.Text.Trim
            .FairHearingOfficerTelephone = txtFairHearingOfficerTelephone.Text.Trim
            .IsRequireClinic = chkRequireClinic.Checked
            .IsRequireProvider = chkRequireProvider.Checked
        End With
    End Sub

    ''' <summary>
    ''' The telephone, when given, is ten digits (area code and number).
    ''' </summary>
    Private Sub Verify()
        ' Rules and halos from an earlier OK are cleared first, so only the current errors are
        ' reported.
        mBrokenRules.Clear()
        ClearHalo()
        Dim phone As String = txtFairHearingOfficerTelephone.Text.Trim
        ' An empty telephone is allowed. Otherwise it needs exactly ten characters that IsNumeric
        ' accepts: "5551234567" passes, but "555123456" (nine) and "555-123-45" fail. The
        ' control's Tag serves as its label in the message.
        If phone.Length > 0 AndAlso (phone.Length <> 10 OrElse Not IsNumeric(phone)) Then
            mBrokenRules.Add(vbRules.LevelTypeEnum.Err, "The " & CType(txtFairHearingOfficerTelephone.Tag, String) & " must be ten digits.", String.Empty, CType(txtFairHearingOfficerTelephone.Tag, String))
        End If
        If mBrokenRules.Count > 0 Then
            ' Throwing here stops btnOK_Click before any control value reaches mAgency.
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub
#End Region

#Region "Form Events"
    Private Sub frmAgencySettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = mResourceManager.GetIcon(4068D)
            Me.Text = WindowTitle
            mAgency = New WIC.Utilities.Agency
            translator.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices.GetAgency(mAgencyId), mAgency)
            OnSetControlValues()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim xmlString As String = String.Empty
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()
            OnGetControlValues()
            ' The service returns the saved agency as XML, and it refills mAgency, so the form
            ' holds the service's values afterwards.
            translator.toXML(mAgency, xmlString)
            xmlString = WIC.ServiceAgents.ServiceInstance.SystemServices.SaveAgency(xmlString)
            translator.fromXML(xmlString, mAgency)
            ' DialogResult is set to OK only after the save and the reload succeed.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

End Class
