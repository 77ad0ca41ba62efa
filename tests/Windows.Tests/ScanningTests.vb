' Two tests of the scanning helpers. One opens the TWAIN source manager, lists its sources,
' filters them to physical device drivers and expects exactly one product name, then closes the
' manager, with Quit always run. The other puts an executable script named xdg-open first on PATH
' that copies its argument to a known file. It then previews PDF bytes and waits for that copy.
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
            ' The source manager must be open before GetTwainSources and is closed after
            ' filtering; the handle passed is zero.
            manager.OpenSourceManager(IntPtr.Zero)
            Dim physical = manager.GetPhysicalDeviceDrivers(manager.GetTwainSources())
            manager.CloseSourceManager(IntPtr.Zero)

            Assert.Equal({"Blank Page Scanner"}, physical.Select(Function(s) s.ProductName))
        Finally
            ' In Finally, Quit runs even when a call or the assertion throws.
            manager.Quit()
        End Try
    End Sub

    <Fact>
    Public Sub ViewDocumentOpensTheStoredDocumentWithTheDesktopsOpener()
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Dim opened As String = IO.Path.Combine(dir, "opened")
        ' The script is joined with LF and copies its first argument, the file the preview opens,
        ' to "opened".
        IO.File.WriteAllText(IO.Path.Combine(dir, "xdg-open"), "#!/bin/sh" & vbLf & "cp ""$1"" " & opened & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & IO.Path.Combine(dir, "xdg-open")).WaitForExit()
        Dim path As String = Environment.GetEnvironmentVariable("PATH")
        ' Prepending with ":" makes a PATH lookup find this script before any other xdg-open.
        Environment.SetEnvironmentVariable("PATH", dir & ":" & path)
        Try
            ImagingUtils.PreviewFile(Text.Encoding.ASCII.GetBytes("%PDF-1.4 lease"), ".pdf")
            ' The opener runs apart from this thread, so the file is polled up to 50 times every
            ' 100 ms, about 5 seconds.
            For i As Integer = 1 To 50
                If IO.File.Exists(opened) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.Equal("%PDF-1.4 lease", IO.File.ReadAllText(opened))
        Finally
            ' PATH is restored before the directory holding the script is deleted.
            Environment.SetEnvironmentVariable("PATH", path)
            IO.Directory.Delete(dir, True)
        End Try
    End Sub

End Class
