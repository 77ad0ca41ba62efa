' Shows a dialog that asks how many copies to print and returns the count through the read-only
' Copies property. On load, the count defaults to 1, and the help file and window icon are set. OK
' runs Verify, which collects validation rules and throws a FormVerificationException if any rule
' exists. Only when nothing is thrown is the count stored and the dialog closed with OK. Cancel
' closes the dialog without touching the stored count.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.Windows.Forms.FormModes
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common

Namespace WIC.Windows.Inventory
Public Class frmPrintOrder

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Stays 0 until OK succeeds, so a caller should read Copies only after DialogResult.OK.
    ''' </summary>
    Private mCopies As Integer

#Region " Public Properties "

    Public ReadOnly Property Copies() As Integer
        Get
            Return mCopies
        End Get
    End Property

#End Region

#Region " Private Sub : Verify "

    ''' <summary>
    ''' Any rule added here, including one made from an unexpected exception, is thrown from
    ''' Finally, so callers see a single exception type.
    ''' </summary>
    Private Sub Verify()

        Dim rules As New Rules
        Dim resourcePackage As New ResourceManager

        Try

            rules.Clear()
            Me.ClearHalo()

            ' Checks the typed text, since the user can clear the box while Value still holds a
            ' number.
            If nudCopies.Text.Trim().Length = 0 Then

                ' The resource message gets the label text substituted for its placeholder, and
                ' the control's Tag goes with the rule.
                rules.Add(Rule.LevelTypeEnum.Critical, _
                            resourcePackage.GetString(10041D).Replace("{Control Label}", Me.lblNoOfCopies.Text), _
                            "", _
                            CStr(nudCopies.Tag))

            End If

        Catch objException As Exception

            rules.Add(Rule.LevelTypeEnum.Critical, objException.Message, "", "")

        Finally

            If rules.Count > 0 Then
                'if validation fails, throw errors
                Throw New FormVerificationException(rules)
            End If

            'deallocate objects
            resourcePackage = Nothing

        End Try

    End Sub

#End Region

#Region " Evemts "

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        'set wait cursor
        Me.Cursor = Cursors.WaitCursor


        Dim translator As New Translator

        Try

            Verify()

            ' Reached only when Verify throws nothing; for example, a value of 3 gives Copies 3.
            mCopies = CType(nudCopies.Value, Integer)

            Me.DialogResult = DialogResult.OK

        Catch exc As Exception

            ' DialogResult stays unset here, so the form remains open for correction.
            Me.HandleException(exc, Me.Text)

        End Try

        'set default cursor
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = DialogResult.Cancel

    End Sub

    Private Sub frmPrintOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor


        ' Starts every showing at one copy.
        nudCopies.Value = 1

        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WICWindows, WIC.Common.HelpIntegration.MainExecutableModeEnum.WindowedApplicaton)

        Dim resourcePackage As New ResourceManager

        Try

            Me.Icon = resourcePackage.GetIcon(4139D)

        Catch exc As Exception

            Me.HandleException(exc, Me.Text)

        Finally

            resourcePackage = Nothing

            Me.Cursor = Cursors.Default

        End Try

    End Sub

#End Region


End Class
End Namespace
