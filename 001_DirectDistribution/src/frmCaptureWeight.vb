''' <summary>
''' Asks for the weight of a weighed (PLU) item at the counter. ItemWeight holds the weight after
''' an OK result.
''' </summary>
Public Class frmCaptureWeight

#Region "Declarations"
    Private mItemDescription As String = String.Empty
    ''' <summary>
    ''' Stays zero until OK succeeds, so a caller that ignores the dialog result reads 0.
    ''' </summary>
    Private mItemWeight As Double
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mResourceManager As WIC.Common.ResourceManager
#End Region

#Region "Public Properties"
    Public Property ItemDescription() As String
        Get
            Return mItemDescription
        End Get
        Set(ByVal Value As String)
            mItemDescription = Value
        End Set
    End Property

    Public ReadOnly Property ItemWeight() As Double
        Get
            Return mItemWeight
        End Get
    End Property
#End Region

#Region " Form Event Procedures "
    Private Sub frmCaptureWeight_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            mResourceManager = New WIC.Common.ResourceManager()
            Me.Icon = mResourceManager.GetIcon(4196D)
            ' ItemDescription must be set before the form is shown, as it is copied to the label
            ' only on Load.
            lblItemDescriptionValue.Text = mItemDescription
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            mBrokenRules.Clear()
            ClearHalo()
            ' Any numeric text passes, including zero.
            If Not IsNumeric(txtWeight.Text) Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The weight must be a number.", "", txtWeight.Tag)
                ' The throw skips the weight assignment and DialogResult, so the form stays open
                ' and ItemWeight keeps its earlier value.
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
            mItemWeight = CDbl(txtWeight.Text)
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
#End Region

End Class
