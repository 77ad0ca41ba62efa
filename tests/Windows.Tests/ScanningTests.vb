Imports WIC.Windows.Common

''' <summary>
''' Scanning a document (F13, 061 frmScanDocument): EZTwainManager lists the TWAIN sources through EZTwainIPC.exe and
''' keeps those the machine has as plug-and-play scanners (WMI; under Mono the stand-in of stubs/Management).
''' </summary>
Public Class ScanningTests

    <Fact>
    Public Sub TheWorkstationsScannerIsListedAsAPhysicalScanner()
        Dim manager As New EZTwainManager()
        Try
            manager.OpenSourceManager(IntPtr.Zero)
            Dim physical = manager.GetPhysicalDeviceDrivers(manager.GetTwainSources())
            manager.CloseSourceManager(IntPtr.Zero)

            Assert.Equal({"Blank Page Scanner"}, physical.Select(Function(s) s.ProductName))
        Finally
            manager.Quit()
        End Try
    End Sub

End Class
