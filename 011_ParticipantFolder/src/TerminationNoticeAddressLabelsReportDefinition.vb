Option Strict On
Option Explicit On
Imports WIC.Participant
Imports WIC.Reporting
Imports WIC.Common.AddressLabelSettings


Public Class TerminationNoticeAddressLabelsReportDefinition
    Inherits TTXReportDefinition

    Private Shared ReadOnly ReportNameImageWriter As String = New Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\AddressLabelsforWaitingListActivationNotice.rpt").ToString
    Private Shared ReadOnly ReportName5160 As String = New Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\AddressLabelsforWaitingListActivationNotice_5160.rpt").ToString
    Private Shared ReadOnly ReportName5163 As String = New Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\AddressLabelsforWaitingListActivationNotice_5163.rpt").ToString


    ''' <summary>
    ''' One Shared array, holding only the parReportName value, is passed to Parameters by every
    ''' instance built here.
    ''' </summary>
    Private Shared ReadOnly ReportParameters() As IReportParameter = New IReportParameter() _
        {New ReportParameter("parReportName", "Address Labels")}

    Public Sub New(ByVal TerminationNoticeListItems As TerminationNoticeListItems, ByVal labelType As lteLabelTypeEnumType)

        MyBase.Name = ""   'Turns off title

        'set report name
        Dim _reportName As String
        Select Case labelType
            Case lteLabelTypeEnumType.lteImageWriterLabel
                _reportName = ReportNameImageWriter
            Case lteLabelTypeEnumType.lte5160Label
                _reportName = ReportName5160
            Case lteLabelTypeEnumType.lte5163Label
                _reportName = ReportName5163
            ' Any other enum value throws before ReportPath, Parameters, Data or the mapping are
            ' set, which also guarantees _reportName is assigned when it is used below.
            Case Else
                Throw New Exception("Invalid Label Type.")
        End Select

        MyBase.ReportPath = _reportName
        MyBase.Parameters = ReportParameters
        MyBase.Data = TerminationNoticeListItems 'same object name from object model
        MyBase.TTXTableMapping = New TerminationNoticeAddressLabelsMapping()

    End Sub

End Class
