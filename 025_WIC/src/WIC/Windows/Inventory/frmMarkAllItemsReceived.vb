Option Strict On

Imports Wic.Common

Namespace WIC.Windows.Inventory

    ''' <summary>
    ''' Dialog that collects a received date and a food-funds choice for marking every item of an
    ''' order as received.
    ''' </summary>
    Public Class frmMarkAllItemsReceived

#Region "Declarations"

        Private Const EnterKey As String = "13"

        Private mResourceManager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager()

        Private mBrokenRules As DRALENIA.BPDS.Rules = New DRALENIA.BPDS.Rules()

        Public Sub New()
            MyBase.New()

            'This call is required by the Windows Form Designer.
            InitializeComponent()

        End Sub

#End Region

#Region "Properties"

        ''' <summary>
        ''' Set only when OK succeeds, so the caller should read it only after an OK result.
        ''' </summary>
        Private mDateReceived As Date
        Public Property DateReceived() As Date
            Get
                Return Me.mDateReceived
            End Get

            Set(ByVal Value As Date)
                Me.mDateReceived = Value
            End Set
        End Property

        ''' <summary>
        ''' Set only when OK succeeds, so the caller should read it only after an OK result.
        ''' </summary>
        Private mUseFoodFunds As Boolean
        Public Property UseFoodFunds() As Boolean
            Get
                Return Me.mUseFoodFunds
            End Get

            Set(ByVal Value As Boolean)
                Me.mUseFoodFunds = Value
            End Set
        End Property

#End Region

#Region "Control Events"

        'Form events
        Private Sub frmMarkAllItemsReceived_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

            'Change the mouse cursor to an hourglass shape
            Me.Cursor = Cursors.WaitCursor

            'Set the context sensitive help for this screen
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.InventoryWin, HelpIntegration.MainExecutableModeEnum.Normal)

            'Set up the form's icon
            Try

                Me.Icon = mResourceManager.GetIcon(4139D)

            Catch objException As System.Exception

                ' A failure to load the icon is reported but does not stop the form from loading.
                HandleException(objException, Me.Text)

            End Try

            'Change the mouse cursor back to default 
            Me.Cursor = Cursors.Default

        End Sub

        Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

            'Close the form
            Me.Dispose()

        End Sub

        Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click

            'Change the mouse cursor to an hourglass shape
            Me.Cursor = Cursors.WaitCursor

            Try

                'Call Verify which will add any broken rules to the array
                Verify()

                ' This line runs only when Verify did not throw, so a missing date never reaches
                ' the conversion and the dialog stays open without an OK result.
                Me.mDateReceived = CType(Me.uccDateReceived.Text, Date)
                If Me.chkUseFoodFunds.Checked Then
                    Me.mUseFoodFunds = True
                Else
                    Me.mUseFoodFunds = False
                End If

                'Notify the open form that the user clicked on the OK button
                Me.DialogResult = System.Windows.Forms.DialogResult.OK

            Catch objException As System.Exception

                HandleException(objException, Me.Text)

            Finally

                'Change the mouse cursor back to default 
                Me.Cursor = Cursors.Default

            End Try

        End Sub

        Private Sub frmMarkAllItemsReceived_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

            'Check to see if the key pressed was Enter
            'If so, call btnOk_Click
            Select Case Asc(e.KeyChar)
                ' EnterKey holds the character code 13, the carriage return sent by the Enter key,
                ' kept as a string and converted for the comparison.
                Case CType(EnterKey, Integer)
                    btnOk_Click(sender, e)
            End Select

        End Sub

#End Region

#Region "Private Methods"

        Private Sub Verify()

            Try

                'First clear out any dirty data in the array
                Me.mBrokenRules.Clear()

                'Now clear the halo on the controls
                Me.ClearHalo()

                'Check for required fields

                'Date Received - Required
                If CType(Me.uccDateReceived.Value, Object) Is System.DBNull.Value Then
                    ' The Tag value lets the broken rule point back at this control.
                    Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Breaking, Me.mResourceManager.GetString(10032D).Replace("{Control Label}", "Date Received"), "", CType(Me.uccDateReceived.Tag, String))
                End If

            Catch objException As System.Exception

                Throw objException

            Finally

                'Check to see if there was anything added to the BrokenRulesCollection
                If mBrokenRules.Count > 0 Then

                    ' Thrown from Finally so that any broken rule always surfaces as an exception,
                    ' which btnOk_Click catches before DialogResult is set.
                    Throw New DRALENIA.BPDS.FormVerificationException(Me.mBrokenRules)

                End If

            End Try

        End Sub

#End Region

    End Class

End Namespace
