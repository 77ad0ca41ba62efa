''' <summary>
''' The direct-shipment formula order, or the receipt of it, for the notification items of one
''' direct-shipment food instrument: a mail merge of the items into the template of the chosen
''' kind, printed on the workstation's report printer.
''' </summary>
Public Class DirectShipmentOfFormulaNotificationReport
    Inherits MailMerge.MailMergeReportDefinition

    ''' <summary>
    ''' Which document is printed: the order sent for the shipment, or the receipt for it.
    ''' </summary>
    Public Enum TemplateType
        PrintOrder
        PrintReceipt
    End Enum

    Private mTemplateFileName As String

    Public Sub New(ByVal data As WIC.FoodInstruments.DirectShipmentNotificationItems, ByVal template As TemplateType)
        Me.DataSource = data
        If template = TemplateType.PrintReceipt Then
            mTemplateFileName = "DirectShipmentReceipt.doc"
        Else
            mTemplateFileName = "DirectShipmentOrder.doc"
        End If
        AddFieldMappings()
    End Sub

    ''' <summary>
    ''' The merge fields carry the names of the notification item's properties.
    ''' </summary>
    Private Sub AddFieldMappings()
        Me.FieldMappings.Add(New MailMerge.MailMergeFieldMapping("StateWicID", "StateWicID"))
        Me.FieldMappings.Add(New MailMerge.MailMergeFieldMapping("IssuedDate", "IssuedDate"))
        Me.FieldMappings.Add(New MailMerge.MailMergeFieldMapping("ParticipantName", "ParticipantName"))
        Me.FieldMappings.Add(New MailMerge.MailMergeFieldMapping("ParticipantFirstName", "ParticipantFirstName"))
        Me.FieldMappings.Add(New MailMerge.MailMergeFieldMapping("ParticipantMiddleName", "ParticipantMiddleName"))
        Me.FieldMappings.Add(New MailMerge.MailMergeFieldMapping("ParticipantLastName", "ParticipantLastName"))
        Me.FieldMappings.Add(New MailMerge.MailMergeFieldMapping("ParticipantPhone", "ParticipantPhone"))
        Me.FieldMappings.Add(New MailMerge.MailMergeFieldMapping("ShipToAddress", "ShipToAddress"))
        Me.FieldMappings.Add(New MailMerge.MailMergeFieldMapping("ShipToAddress2", "ShipToAddress2"))
        Me.FieldMappings.Add(New MailMerge.MailMergeFieldMapping("ShipToCity", "ShipToCity"))
        Me.FieldMappings.Add(New MailMerge.MailMergeFieldMapping("ShipToStateCD", "ShipToStateCD"))
        Me.FieldMappings.Add(New MailMerge.MailMergeFieldMapping("ShipToZIPCode", "ShipToZIPCode"))
        Me.FieldMappings.Add(New MailMerge.MailMergeFieldMapping("SerialNumber", "SerialNumber"))
        Me.FieldMappings.Add(New MailMerge.MailMergeFieldMapping("ItemID", "ItemID"))
        Me.FieldMappings.Add(New MailMerge.MailMergeFieldMapping("ItemDescription", "ItemDescription"))
        Me.FieldMappings.Add(New MailMerge.MailMergeFieldMapping("ItemQuantity", "ItemQuantity"))
    End Sub

    ''' <summary>
    ''' Merges the items into the template (..\Templates\ beside the programs) and prints the result
    ''' on the report printer of the workstation's printer settings.
    ''' </summary>
    Public Sub Print()
        Dim printerInfo As WIC.Shared.Settings.PrinterSetting = WIC.Windows.Common.frmDefaultPrinters.GetReportPrinterName(WIC.Shared.Settings.PrinterType.Report)
        If printerInfo Is Nothing Then
            Throw New ApplicationException("No printer has been specified for this workstation.")
        End If

        Dim mm As New MailMerge.MailMergeEngine()
        mm.PrinterName = printerInfo.PrinterName
        mm.PrinterTrayID = WIC.Windows.Common.frmDefaultPrinters.GetReportTrayKind(WIC.Shared.Settings.PrinterType.Report)
        mm.TemplatePath = AppDomain.CurrentDomain.BaseDirectory & "..\Templates\"
        mm.DocumentFilename = mTemplateFileName
        mm.SaveOuptut = False
        mm.OutputPath = Environment.GetEnvironmentVariable("Temp") & "\"
        mm.CreateReport(Me)
    End Sub

End Class
