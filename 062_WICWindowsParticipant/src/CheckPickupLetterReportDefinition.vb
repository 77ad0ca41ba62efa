' Builds the check pickup letter report definition, binding the pickup list items to the letter
' report file and its table mapping.
Imports WIC.Participant
Imports WIC.Reporting

''' <summary>
''' Summary description for CheckPickupLetterReportDefinition.
''' </summary>
Public Class CheckPickupLetterReportDefinition
	Inherits TTXReportDefinition

	''' <summary>
	''' Resolved once at type initialization, relative to the application base directory.
	''' </summary>
	Private Shared ReadOnly LetterReportName As String = New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\CheckPickupLetter.rpt").ToString()

	Public Sub New(checkPickupListItems As CheckPickupListItems, noticeType As WIC.Windows.Common.NoticeTypeEnumType)
		Name = "Check Pickup Report"

		ReportPath = LetterReportName

		Data = checkPickupListItems

		TTXTableMapping = New CheckPickupLetterReportMapping()
	End Sub

End Class
