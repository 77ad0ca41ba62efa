' Validation handlers for the Friday and Saturday opening and closing time editors. When the user
' has entered digits but no meridiem, they fill in AM. A focus handler selects the whole value in
' the sales amount editors. The four time handlers are identical apart from the editor they read
' and write.
Option Strict Off
Option Explicit On

Imports Wic.Windows.Common
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinMaskedEdit

Partial Public Class ctlStoreInfo
    Inherits AppWizUserControlBase

#Region "Validate methods"

    Private Sub umeFriOpen_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeFriOpen.Validating
        Try
            ' The fill-in happens only when the raw text is numeric and contains neither AM nor
            ' PM. Each double space in the displayed text is then replaced with "AM", so a time
            ' left without a meridiem defaults to AM. e.Cancel is never set, so these handlers
            ' never keep focus in the editor.
            If IsNumeric(umeFriOpen.GetText(MaskMode.Raw)) Then
                If umeFriOpen.GetText(MaskMode.Raw).IndexOf("AM") = -1 And umeFriOpen.GetText(MaskMode.Raw).IndexOf("PM") = -1 Then
                    umeFriOpen.Text = umeFriOpen.Text.Replace("  ", "AM")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub umeFriClosed_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeFriClosed.Validating
        Try
            If IsNumeric(umeFriClosed.GetText(MaskMode.Raw)) Then
                If umeFriClosed.GetText(MaskMode.Raw).IndexOf("AM") = -1 And umeFriClosed.GetText(MaskMode.Raw).IndexOf("PM") = -1 Then
                    umeFriClosed.Text = umeFriClosed.Text.Replace("  ", "AM")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub umeSatOpen_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeSatOpen.Validating
        Try
            If IsNumeric(umeSatOpen.GetText(MaskMode.Raw)) Then
                If umeSatOpen.GetText(MaskMode.Raw).IndexOf("AM") = -1 And umeSatOpen.GetText(MaskMode.Raw).IndexOf("PM") = -1 Then
                    umeSatOpen.Text = umeSatOpen.Text.Replace("  ", "AM")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    Private Sub umeSatClosed_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeSatClosed.Validating
        Try
            If IsNumeric(umeSatClosed.GetText(MaskMode.Raw)) Then
                If umeSatClosed.GetText(MaskMode.Raw).IndexOf("AM") = -1 And umeSatClosed.GetText(MaskMode.Raw).IndexOf("PM") = -1 Then
                    umeSatClosed.Text = umeSatClosed.Text.Replace("  ", "AM")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Selecting the whole value on focus lets typing replace an amount instead of inserting into
    ''' it. The cast assumes every control listed in Handles is an UltraNumericEditorControl.
    ''' </summary>
    Private Sub AnnualSalesAmounts_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeFood.GotFocus, umeNonFood.GotFocus, umeAnnualSales.GotFocus, umeSnapSalesNew.GotFocus, umeAlcohol.GotFocus, umeTobacco.GotFocus, umeOtherNon.GotFocus

        CType(sender, UltraNumericEditorControl).SelectAll()
    End Sub
#End Region

End Class
