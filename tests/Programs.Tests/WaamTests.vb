Imports System.IO

''' <summary>WAAM (T2), run from the install folder as the install runs it: it writes the shortcuts that Shortcuts.xml
''' beside it marks as default and removes the others from the Start menu's WIC Applications folder.</summary>
Public Class WaamTests

    <Fact>
    Public Sub WaamWritesTheDefaultShortcutsAndRemovesTheOthers()
        Dim bin As String = Path.GetDirectoryName(GetType(WaamTests).Assembly.Location)
        ' Where the shortcut folder lies when the platform names no Start menu: below the folder WAAM runs in.
        Dim startMenu As String = Path.Combine(bin, "Programs")
        Dim made As Boolean = Not Directory.Exists(startMenu)
        Dim folder As String = Path.Combine(startMenu, "WIC Applications")
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, "WIC Financial Management.lnk"), "")
        Dim info As New Diagnostics.ProcessStartInfo("mono", """" & Path.Combine(bin, "WAAM.exe") & """")
        info.WorkingDirectory = bin
        info.UseShellExecute = False
        Using waam As Diagnostics.Process = Diagnostics.Process.Start(info)
            Assert.True(waam.WaitForExit(60000))
        End Using

        Dim link As Byte() = File.ReadAllBytes(Path.Combine(folder, "WIC Participant List.lnk"))
        Assert.Equal(&H4C, BitConverter.ToInt32(link, 0))
        Assert.Contains(Path.Combine(bin, "WicApploader.exe"), System.Text.Encoding.Default.GetString(link))
        Assert.True(File.Exists(Path.Combine(folder, "WIC Vendor List.lnk")))
        Assert.False(File.Exists(Path.Combine(folder, "WIC Financial Management.lnk")))
        If made Then Directory.Delete(startMenu, True)
    End Sub

End Class
