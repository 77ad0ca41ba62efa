Imports System.IO
Imports WIC.Shared.Settings

Public Class DefaultPrintersTests

    ''' <summary>X2: the printers a user chooses (System Tools > Select Default Printers saves them as 062
    ''' ContextMenu.SelectPrinters_Click does) are what the next report reads back, through a new SettingsManager as
    ''' 061 frmDefaultPrinters.GetReportPrinterName reads them; each document type keeps its own printer and tray.</summary>
    <Fact>
    Public Sub TheChosenPrintersAreReadBackByTheNextReport()
        Dim file As String = Path.Combine(Path.GetDirectoryName(GetType(SettingsManager).Assembly.Location), "defaultSettings.xml")
        Dim saved As Byte() = If(IO.File.Exists(file), IO.File.ReadAllBytes(file), Nothing)
        Try
            Dim manager As New SettingsManager()
            Dim chosen As UserSettings = manager.GetSettings("nurse7")
            For Each choice In {(PrinterType.Reports, "WIC_Printer", 1), (PrinterType.Documents, "Label_Printer", 0)}
                Dim setting As New PrinterSetting()
                setting.PrinterType = choice.Item1 : setting.PrinterName = choice.Item2 : setting.TrayNumber = choice.Item3
                chosen.DefaultSettings.PrinterSettings.Update(setting)
            Next
            manager.SaveSettings(chosen)

            Dim readBack As DefaultSettings = New SettingsManager().GetSettings("nurse7").DefaultSettings
            Assert.Equal("WIC_Printer", readBack.GetPrinterSetting(PrinterType.DefaultLetter).PrinterName)
            Assert.Equal(1, readBack.GetPrinterSetting(PrinterType.DefaultLetter).TrayNumber)
            Assert.Equal("Label_Printer", readBack.GetPrinterSetting(PrinterType.DefaultLaser).PrinterName)
            Assert.Null(readBack.GetPrinterSetting(PrinterType.Checks))
        Finally
            If saved Is Nothing Then IO.File.Delete(file) Else IO.File.WriteAllBytes(file, saved)
        End Try
    End Sub

    ''' <summary>The clinic a user picks at check-out (062 ContextMenu saves it in a new UserSettings as the user's default
    ''' location) is what a new SettingsManager reads back for that user.</summary>
    <Fact>
    Public Sub TheClinicChosenIsReadBackAsTheUsersDefaultLocation()
        Dim file As String = Path.Combine(Path.GetDirectoryName(GetType(SettingsManager).Assembly.Location), "defaultSettings.xml")
        Dim saved As Byte() = If(IO.File.Exists(file), IO.File.ReadAllBytes(file), Nothing)
        Try
            Dim chosen As New UserSettings With {.UserName = "nurse8"}
            chosen.DefaultSettings.ClinicAppDefaultLocation.AgencyId = "010"
            chosen.DefaultSettings.ClinicAppDefaultLocation.ClinicId = "011"
            Call New SettingsManager().SaveSettings(chosen)

            Dim readBack As LocationSetting = New SettingsManager().GetSettings("nurse8").DefaultSettings.ClinicAppDefaultLocation
            Assert.Equal(("010", "011"), (readBack.AgencyId, readBack.ClinicId))
        Finally
            If saved Is Nothing Then IO.File.Delete(file) Else IO.File.WriteAllBytes(file, saved)
        End Try
    End Sub

End Class
