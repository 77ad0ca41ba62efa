' A dialog that edits a single vendor price. On load it copies the price and the
' include-in-average flag from the VendorPrice property into the masked edit and the checkbox, and
' shows Description as a read-only label. On OK, Verify rejects an empty price. The price and flag
' are then written back onto that same VendorPrice object, and DialogResult is set to OK. The
' caller sets both properties before showing the form and reads VendorPrice back afterwards.
Imports WIC.Vendor

Public Class frmSurveyItem
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Private Members "

    Private mVendorPrice As New VendorPrice
    Private mDescription As String
    ''' <summary>
    ''' Collects validation failures from Verify; it is cleared at the start of each run.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules

#End Region

#Region " Public Properties "

    Public Property VendorPrice() As VendorPrice
        Get
            Return mVendorPrice
        End Get
        Set(ByVal Value As VendorPrice)
            mVendorPrice = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Raises FormVerificationException carrying every collected rule, so callers see all failures
    ''' at once.
    ''' </summary>
    Private Sub Verify()
        Cursor = Cursors.WaitCursor
        Dim rm As New WIC.Common.ResourceManager
        Try
            mBrokenRules.Clear()
            ' The price is read in raw mode, then "$" and spaces are stripped. A result of length
            ' zero means no price was typed.
            If umePrice.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Replace("$", "").Trim.Length = 0 Then
                ' The resource message gets its "{Control Label}" placeholder replaced with the
                ' price label's text, and the control's Tag is passed along with it.
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.OccurredDuringExecution, rm.GetString(10032D).Replace("{Control Label}", lblPrice.Text), "", CStr(umePrice.Tag))
            End If
        Catch ex As Exception
            Throw ex
        Finally
            'throw exception if any
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region " Event Handlers "

    Private Sub frmSurveyItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "..\help\" + "Vendor.chm"
        Try
            ' Without a price object the box and checkbox keep their designer defaults.
            If (Not VendorPrice Is Nothing) Then
                umePrice.Text = CStr(VendorPrice.VendorPrice)
                If VendorPrice.IsIncludedInAvg Then
                    chkIncludeinAverage.Checked = True
                Else
                    chkIncludeinAverage.Checked = False
                End If
            End If
            lblDescriptionValue.Text = Description
            umePrice.Focus()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor = Cursors.WaitCursor
        Try
            Verify()
            ' A raw value that cannot convert to Decimal throws here, so the object is left
            ' unchanged and the dialog stays open.
            VendorPrice.VendorPrice = CType(umePrice.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim(), Decimal)
            If chkIncludeinAverage.Checked Then
                VendorPrice.IsIncludedInAvg = True
            Else
                VendorPrice.IsIncludedInAvg = False
            End If
            ' Setting DialogResult closes the modal dialog and reports success to the caller.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            Cursor = Cursors.Default
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
