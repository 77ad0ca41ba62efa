' Shows a dialog with the high-risk count, vendor count and high-risk percentage passed in by the
' caller, and lets the user choose a random-risk percentage on the tbRandomRisk control. The
' caller reads RiskPercentage after the dialog closes with OK. The OK button runs Verify first,
' and the dialog closes only if Verify does not throw. The help topic is resolved against a help
' file relative to the application base directory.
Imports DRALENIA.BPDS.Windows.Forms

Public Class frmHiRisk_AnalysisRandom
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Friend HelpProvider1 As New System.Windows.Forms.HelpProvider()
    Private mdicRandomVendors As New SortedDictionary(Of Double, Integer)

    Public Sub New(ByVal HiRiskNum As String, _
                   ByVal VendorsNum As String, _
                   ByVal HiRiskPerc As String)

        Me.Cursor = Cursors.WaitCursor
        Try

            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\Vendor.chm"

            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "28200")

            ' PadLeft(4) right-aligns the count in four characters, so "7" shows as "   7", and
            ' longer strings are unchanged.
            lblHiRiskNum.Text = HiRiskNum.PadLeft(4)
            lblVendorsNum.Text = VendorsNum.PadLeft(4)
            lblHiRiskPerc.Text = HiRiskPerc

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Public ReadOnly Property RiskPercentage() As Decimal
        Get
            Return tbRandomRisk.Value
        End Get
    End Property

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        Try

            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\Vendor.chm"

            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "28200")

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

#Region "Actions"

    Private Sub Verify()

        ClearHalo()

        Dim ResourceManager As New WIC.Common.ResourceManager()

        Dim rules As New DRALENIA.BPDS.Rules()
        Try

            ' Zero is the only value rejected here. The control's Tag gives the rule the control
            ' to highlight.
            If tbRandomRisk.Value = 0 Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, _
                      "Percentage is required.", _
                      "", CStr(tbRandomRisk.Tag))
            End If


        Catch ex As Exception

            ' Any exception raised while checking becomes a rule, so it is reported the same way
            ' as a failed check.
            rules.Add( _
                DRALENIA.BPDS.Rule.LevelTypeEnum.Required, _
                ex.Message, _
                "", _
                "")

        Finally
            ResourceManager = Nothing
            ' Throwing from Finally sends the exception to btnOK_Click. That skips setting
            ' DialogResult, so the dialog stays open.
            If rules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            Else
                rules = Nothing
            End If

        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            ' Verify must run before DialogResult is set. If it throws, neither of the next two
            ' lines runs.
            Verify()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' A Cancel result tells the caller not to use RiskPercentage.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

#End Region

    Private Sub lblVendorsNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblVendorsNum.Click

    End Sub

    Private Sub lblHiRiskNum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHiRiskNum.Click

    End Sub
End Class
