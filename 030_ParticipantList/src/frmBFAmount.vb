' Shows a dialog for choosing a breastfeeding amount from a dictionary list and returns the chosen
' item's ExternalID through AmountBF. On load the combo box is filled and left blank. OK runs
' Verify, which records a broken rule when nothing is chosen, and then raises a
' FormVerificationException that HandleException reports. Cancel stores "4" and closes. Closing
' releases the resource manager and rule collection.
Imports WIC.LocalCache
Imports DRALENIA.BPDS
Imports WIC.FoodInstruments
Imports WIC.Inventory


Public Class frmBFAmount
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Set by OK or Cancel, or by a caller through AmountBF; until then it stays Nothing.
    ''' </summary>
    Private mAmountBF As String
    Private mBrokenRules As New DRALENIA.BPDS.Rules

    'constants
    Private Const DateFormat As String = "##/##/####"
    Private Const EnterKey As String = "13"

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region " Form Properties "

    Public Property AmountBF() As String
        Get
            Return mAmountBF
        End Get
        Set(ByVal Value As String)
            mAmountBF = Value
        End Set
    End Property

#End Region

#Region " Form Methods "

    Private Sub LoadBreastfeedAmount()
        Dim listAmountBF As DictionaryListItems
        Try
            listAmountBF = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.BreastfeedingDuration, True, False)

            With cboBreastfeedAmount
                ' A fresh BindingContext keeps this combo's position apart from any other control
                ' bound through the form's context.
                .BindingContext = New BindingContext
                'Load dropdown list
                .DataSource = listAmountBF
                ' SelectedValue later yields this ExternalID, which becomes AmountBF when OK is
                ' pressed.
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"

                'Setting SelectedIndex to -1 displays blank value in the ComboBox
                .SelectedIndex = -1
            End With

        Catch ex As System.Exception
            Throw ex

        Finally
            listAmountBF = Nothing
        End Try
    End Sub

    Private Sub Verify()
        Try
            mBrokenRules.Clear()
            ClearHalo()
            'Generate error if value not selected.
            If cboBreastfeedAmount.SelectedIndex = -1 Then
                ' Message 10032 gets the combo's Tag as its label, so Tag must be set, or ToString
                ' on Nothing throws.
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", cboBreastfeedAmount.Tag.ToString), "", "WICStatus")
            End If

        Catch ex As System.Exception
            Throw ex

        End Try
    End Sub

#End Region

#Region " Form Events "

    Private Sub frmBFAmount_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Icon = mResourceManager.GetIcon(4006)
            Me.Text = "Amount of Breastfeeding"
            'Load the combobox with breastfeeding values.
            LoadBreastfeedAmount()
            cboBreastfeedAmount.Enabled = True
            Me.lblBreastfeedAmount.Enabled = True

        Catch ex As System.Exception
            HandleException(ex, Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Cancel still writes "4", so the caller reads that value rather than Nothing.
            mAmountBF = "4"
            Me.Close()
        Catch ex As System.Exception
            HandleException(ex, Text)
        End Try
    End Sub

    Private Sub frmBFAmount_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Try
            ' These fields are cleared on close, so Verify would fail if the form were shown
            ' again.
            mResourceManager = Nothing
            mBrokenRules = Nothing

        Catch ex As System.Exception
            HandleException(ex, Text)

        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            Verify()
            'Throw the exception if there are broken rules.
            If mBrokenRules.Count > 0 Then
                ' Thrown inside the Try so HandleException reports the rules; DialogResult stays
                ' unset and the dialog stays open.
                Throw New FormVerificationException(mBrokenRules)
            End If

            mAmountBF = CStr(cboBreastfeedAmount.SelectedValue)
            ' CStr of a Nothing SelectedValue gives Nothing, and "4" is put in its place.
            If mAmountBF Is Nothing Then
                mAmountBF = "4"
            End If
            ' On a modal dialog, setting DialogResult closes it, and the caller then reads
            ' AmountBF.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As System.Exception
            HandleException(ex, Text)

        Finally
            'Deactivate the window wait cursor.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
