Imports WIC.Common
Imports WIC.Breastfeeding
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS

''' <summary>
''' Adds a breastfeeding counselor who is not WIC staff (no UserId). The saved counselor, with
''' the id the service gave it, is read back through BFCounselor after OK.
''' </summary>
Public Class frmCounselor
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Member variables"

    Private mBFCounselor As BFCounselor
    Private mResourceManager As New ResourceManager
    Private mBrokenRules As New Rules
    Private Const FormTitle As String = "Add Breastfeeding Counselor"

#End Region

#Region "Properties"

    Public ReadOnly Property BFCounselor() As BFCounselor
        Get
            Return mBFCounselor
        End Get
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Only the first name is required: the lists show a counselor without MI or last name.
    ''' </summary>
    Private Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()
        If txtFirstName.Text.Trim.Length = 0 Then
            mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(MessagesEnum.ControlIsRequired).Replace("{Control Label}", lblFirstName.Text), "", CStr(txtFirstName.Tag)))
        End If
        If mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(mBrokenRules)
        End If
    End Sub

#End Region

#Region "Event handling code"

    Private Sub frmCounselor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = FormTitle
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Cursor = Cursors.WaitCursor
        Try
            Verify()
            Dim counselor As New BFCounselor
            counselor.FirstName = txtFirstName.Text.Trim
            counselor.MI = txtMI.Text.Trim
            counselor.LastName = txtLastName.Text.Trim
            ' An outside counselor has an empty UserId; the lists tell them from WIC staff by it.
            counselor.UserId = String.Empty
            mBFCounselor = ServiceAgents.Instance.BreastfeedingServicesAgent().SaveBFCounselor(counselor)
            DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
            DialogResult = DialogResult.None
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
