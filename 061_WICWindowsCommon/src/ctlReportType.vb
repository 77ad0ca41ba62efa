' A user control that lets the user choose a detail or summary report with two radio buttons.
' SelectedReportType reads the checked button when a read happens, and the click handlers store
' the same value as the user clicks.
Imports System.Data.SqlClient
Imports WIC.Common

Public Class ctlReportType

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()


    End Sub

#Region " Properties "
    Private mSelectedTypeId As ReportTypeEnum
    Public Property SelectedReportType() As ReportTypeEnum
        Get
            ' If neither button is checked, the last value stored by the setter or a click is
            ' returned unchanged.
            If Me.radDetail.Checked Then
                mSelectedTypeId = ReportTypeEnum.rtDetail
            ElseIf Me.radSummary.Checked Then
                mSelectedTypeId = ReportTypeEnum.rtSummary
            End If
            Return mSelectedTypeId
        End Get
        Set(ByVal Value As ReportTypeEnum)
            mSelectedTypeId = Value

        End Set
    End Property
#End Region
    Private Sub radDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radDetail.Click
        Me.SelectedReportType = ReportTypeEnum.rtDetail
    End Sub

    Private Sub radSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radSummary.Click
        Me.SelectedReportType = ReportTypeEnum.rtSummary
    End Sub

End Class
