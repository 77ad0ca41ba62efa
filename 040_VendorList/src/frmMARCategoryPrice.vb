''' <summary>
''' Collects a positive MAR for the category described on the form. The caller sets
''' CategoryDescription before showing the form, and reads MAR only when the dialog returns OK.
''' </summary>
Public Class frmMARCategoryPrice

    Private mMAR As Double
    Private mCatDesc As String

    Public Property MAR() As Double
        Get
            Return mMAR
        End Get
        Set(ByVal Value As Double)
            mMAR = Value
        End Set
    End Property

    Public Property CategoryDescription() As String
        Get
            Return mCatDesc
        End Get
        Set(ByVal value As String)
            mCatDesc = value
        End Set
    End Property

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' A zero or negative entry keeps the dialog open and leaves MAR unchanged.
            If CDbl(umeMAR.Value) > 0 Then
                mMAR = CDbl(umeMAR.Value)
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                MsgBox("Please enter a MAR greater than 0.")
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmMARCategoryPrice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' This runs once at load, so later changes to CategoryDescription never reach the
            ' label.
            lblCategory.Text = mCatDesc
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' DialogResult is not set to OK here, so MAR keeps its earlier value.
        Me.Close()
    End Sub
End Class
