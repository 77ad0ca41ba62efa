' Acts as a security-code prompt. Pressing OK reads the voucher redemption security list from the
' local dictionary cache and, when it holds exactly one entry, compares the typed code with that
' entry's ExternalID. A match closes the dialog with an OK result; a mismatch warns and reselects
' the text for retry.
Imports WIC.Windows.FoodInstruments
Imports WIC.Vendor.BusinessLogicLayer
Imports WIC.Windows.Common.Printing
Imports WIC.Windows.Common.Exceptions

Partial Public Class frmVRAuthorize

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Dim oList As  _
            WIC.LocalCache.DictionaryListItems
            oList = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.VoucherRedemptionSecurity, False, False)

            ' With zero or several entries nothing happens, and the dialog stays open without a
            ' message.
            If oList.Count = 1 Then
                If txtSecurityCode.Text = oList.Item(0).ExternalID Then
                    Me.DialogResult = DialogResult.OK
                    Me.Close()
                Else
                    MsgBox("Invalid security code. Please try again.", MsgBoxStyle.Exclamation, "Invalid Security Code")
                    txtSecurityCode.Focus()
                    txtSecurityCode.SelectAll()
                End If
            End If
        Catch ex As Exception
            ' Cache or comparison errors go to the shared handler, captioned with the form title.
            HandleException(ex, Me.Text)
        End Try
    End Sub
End Class
