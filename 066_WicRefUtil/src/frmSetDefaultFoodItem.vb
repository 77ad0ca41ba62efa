' Dialog that asks for an effective-from date. On load it fills an empty picker with today, and OK
' is accepted only once a date later than Date.MinValue is present. The EffectiveDate property
' lets code outside the form preset or read the picker value.
Imports Wic.Common

Public Class frmSetDefaultFoodItem
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private mResourceManager As New Wic.Common.ResourceManager

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub


    '' <summary>
    '' get the effective date.
    '' </summary>
    '' <value></value>
    Public Property EffectiveDate() As Date
        Get
            Return CType(uccDefaultDate.Value, Date)
        End Get

        Set(ByVal Value As Date)
            uccDefaultDate.Value = Value
        End Set
    End Property


    Private Sub frmSetDefaultFoodItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = mResourceManager.GetIcon(ResourceManager.Icons.EthnicFood)

        ' Only an empty picker is filled, so a date assigned through EffectiveDate before the form
        ' loads is kept.
        If uccDefaultDate.Value Is Nothing Then
            uccDefaultDate.Value = Today
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Date.MinValue stands for no date, so a cleared or unset picker is rejected with a
        ' message and the dialog stays open.
        If uccDefaultDate.Value > Date.MinValue Then
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Else
            MsgBox("A selection is required for the Effective from control.", MsgBoxStyle.Critical, Me.Text)
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

End Class
