' Builds address label definitions for waiting list activation notices. The shared constructor
' computes three report paths, one per supported label type, plus a fixed report-name parameter.
' Each instance picks a path from the requested label type and rejects any other type. It attaches
' the waiting list activation items through a WaitingListNoticeDocumentAddressLabelsReportMapping.
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.Participant

Namespace WIC.Windows.Calendar
	Public Class WaitingListNoticeDocumentAddressLabelsReportDefinition
		Inherits TTXReportDefinition

		Private Shared ReadOnly ReportNameImageWriter As String
		Private Shared ReadOnly ReportName5160 As String
		Private Shared ReadOnly ReportName5163 As String
		Private Shared ReadOnly ReportParameters As IReportParameter()

		''' <summary>
		''' Runs once, before first use of the type. Each path gets its own builder starting from
		''' the base directory, so no appended file name leaks into the next path.
		''' </summary>
		Shared Sub New()
			Dim sb As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
			ReportNameImageWriter = sb.Append("..\Reports\AddressLabelsforWaitingListActivationNotice.rpt").ToString

			Dim sb5160 As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
			ReportName5160 = sb5160.Append("..\Reports\AddressLabelsforWaitingListActivationNotice_5160.rpt").ToString

			Dim sb5163 As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
			ReportName5163 = sb5163.Append("..\Reports\AddressLabelsforWaitingListActivationNotice_5163.rpt").ToString

			ReportParameters = New IReportParameter() {New ReportParameter("parReportName", "Address Labels for Waiting List Notice")}
		End Sub

		Public Sub New(ByVal waitingListActivationListItems As WaitingListActivationListItems, ByVal labelType As AddressLabelSettings.lteLabelTypeEnumType)
			Name = "Address Label Notice"
			Dim labelReportPath As String

            ' ImageWriter, Label5160 and Label5163 each select the matching report file name.
            Select Case labelType
                Case AddressLabelSettings.lteLabelTypeEnumType.ImageWriter
                    labelReportPath = ReportNameImageWriter
                Case AddressLabelSettings.lteLabelTypeEnumType.Label5160
                    labelReportPath = ReportName5160
                Case AddressLabelSettings.lteLabelTypeEnumType.Label5163
                    labelReportPath = ReportName5163
                ' Any other enum value stops construction with a plain exception before
                ' ReportPath, Parameters or Data are set.
                Case Else
                    Throw New System.Exception("Invalid Label Type.")
            End Select

			ReportPath = labelReportPath
			' Every instance receives the same shared parameter array, not a copy.
			Parameters = ReportParameters
			Me.Data = waitingListActivationListItems
			Me.TTXTableMapping = New WaitingListNoticeDocumentAddressLabelsReportMapping
		End Sub
	End Class
End Namespace
