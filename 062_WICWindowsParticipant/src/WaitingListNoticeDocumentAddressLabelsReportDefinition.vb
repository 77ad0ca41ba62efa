' Builds the report definition that prints address labels for waiting-list activation notices,
' choosing the layout file from the requested label type. The constructor fills the inherited
' name, path, parameters, data and table mapping in one pass, so the definition is ready to render
' once it is constructed.
Imports WIC.Reporting
Imports WIC.Participant
Imports WIC.Common.AddressLabelSettings

''' <summary>
''' Contains information on how a report is displayed
''' </summary>
''' <remarks></remarks>
Public Class WaitingListNoticeDocumentAddressLabelsReportDefinition
    Inherits TTXReportDefinition


#Region " Private Methods "

    ''' <summary>
    ''' Each path is the application base directory plus a relative step up into a Reports folder
    ''' beside it, built once when the class is first used; for example, a base folder of bin\
    ''' yields bin\..\Reports\, which is the Reports folder next to bin.
    ''' </summary>
    Private Shared ReadOnly ReportNameImageWriter As String = New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\AddressLabelsforWaitingListActivationNotice.rpt").ToString()
    Private Shared ReadOnly ReportName5160 As String = New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\AddressLabelsforWaitingListActivationNotice_5160.rpt").ToString()
    Private Shared ReadOnly ReportName5163 As String = New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory).Append("..\Reports\AddressLabelsforWaitingListActivationNotice_5163.rpt").ToString()
    ''' <summary>
    ''' One shared array holds the report title parameter, and every instance hands this same array
    ''' reference to its Parameters.
    ''' </summary>
    Private Shared ReadOnly ReportParameters As WIC.Reporting.IReportParameter() = { _
        New WIC.Reporting.ReportParameter("parReportName", "Address Labels for Waiting List Notice")}

#End Region


#Region " Public Methods "

    Public Sub New(ByVal waitingListActivationListItems As WaitingListActivationListItems, ByVal labelType As WIC.Common.AddressLabelSettings.lteLabelTypeEnumType)
        MyBase.New()
        Me.Name = "Address Label Notice"
        Dim rptName As String
        Select Case labelType
            Case lteLabelTypeEnumType.ImageWriter2225
                rptName = ReportNameImageWriter
            Case lteLabelTypeEnumType.Avery5160
                rptName = ReportName5160
            Case lteLabelTypeEnumType.Avery5163
                rptName = ReportName5163
            Case Else
                ' Any label type other than the three handled above stops construction with an
                ' exception, so ReportPath is never left unset.
                Throw New Exception("Invalid Label Type.")
        End Select
        Me.ReportPath = rptName
        Me.Parameters = ReportParameters

        Me.Data = waitingListActivationListItems
        Me.TTXTableMapping = New WaitingListNoticeDocumentAddressLabelsReportMapping
    End Sub

#End Region


End Class
