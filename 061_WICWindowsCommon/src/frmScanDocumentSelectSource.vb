''' <summary>
''' Lets the user pick the scanner to use when more than one TWAIN source is installed.
''' </summary>
Public Class frmScanDocumentSelectSource

    Private mImagingSource As String = Nothing

    Private Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Lists the sources by product name, the first one chosen.
    ''' </summary>
    Public Sub New(ByVal FormIcon As Icon, ByVal FormTitle As String, ByVal Sources As List(Of EZTwainManager.TwainSource))
        Me.New()

        Me.Icon = FormIcon
        Me.Text = FormTitle
        For Each source As EZTwainManager.TwainSource In Sources
            lstSources.Items.Add(source.ProductName)
        Next
        If lstSources.Items.Count > 0 Then lstSources.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Product name of the chosen source; Nothing until OK is pressed with a source chosen.
    ''' </summary>
    Public ReadOnly Property ImagingSource() As String
        Get
            Return mImagingSource
        End Get
    End Property

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            If lstSources.SelectedIndex = -1 Then
                RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(10122D).Replace("{Control Label}", lblSources.Text), "", CStr(lstSources.Tag))
            End If
            mImagingSource = CStr(lstSources.SelectedItem)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub lstSources_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSources.DoubleClick
        btnOK.PerformClick()
    End Sub

End Class
