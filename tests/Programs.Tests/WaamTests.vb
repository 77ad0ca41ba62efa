Imports System.IO

''' <summary>WAAM (T2), run from the install folder as the install runs it: it writes the shortcuts that Shortcuts.xml
''' beside it marks as default and removes the others from the Start menu's WIC Applications folder, once the user presses OK.</summary>
Public Class WaamTests

    <Runtime.InteropServices.DllImport("libX11.so.6")>
    Private Shared Function XOpenDisplay(ByVal name As IntPtr) As IntPtr
    End Function
    <Runtime.InteropServices.DllImport("libX11.so.6")>
    Private Shared Function XCloseDisplay(ByVal display As IntPtr) As Integer
    End Function
    <Runtime.InteropServices.DllImport("libXtst.so.6")>
    Private Shared Function XTestFakeMotionEvent(ByVal display As IntPtr, ByVal screen As Integer, ByVal x As Integer, ByVal y As Integer, ByVal delay As IntPtr) As Integer
    End Function
    <Runtime.InteropServices.DllImport("libXtst.so.6")>
    Private Shared Function XTestFakeButtonEvent(ByVal display As IntPtr, ByVal button As Integer, ByVal isPress As Boolean, ByVal delay As IntPtr) As Integer
    End Function

    ''' <summary>A click of the mouse's first button at a point of the screen, as the user gives it.</summary>
    Private Shared Sub Click(ByVal x As Integer, ByVal y As Integer)
        Dim display As IntPtr = XOpenDisplay(IntPtr.Zero)
        XTestFakeMotionEvent(display, 0, x, y, IntPtr.Zero)
        XTestFakeButtonEvent(display, 1, True, IntPtr.Zero)
        XTestFakeButtonEvent(display, 1, False, IntPtr.Zero)
        XCloseDisplay(display)
    End Sub

    <Fact>
    Public Sub WaamWritesTheDefaultShortcutsAndRemovesTheOthers()
        Dim bin As String = Path.GetDirectoryName(GetType(WaamTests).Assembly.Location)
        ' Where the shortcut folder lies when the platform names no Start menu: below the folder WAAM runs in.
        Dim startMenu As String = Path.Combine(bin, "Programs")
        Dim made As Boolean = Not Directory.Exists(startMenu)
        Dim folder As String = Path.Combine(startMenu, "WIC Applications")
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, "WIC Financial Management.lnk"), "")
        File.Delete(Path.Combine(folder, "WIC Participant List.lnk"))
        Dim info As New Diagnostics.ProcessStartInfo("mono", """" & Path.Combine(bin, "WAAM.exe") & """")
        info.WorkingDirectory = bin
        info.UseShellExecute = False
        Using waam As Diagnostics.Process = Diagnostics.Process.Start(info)
            Try
                ' The selection waits for the user, and nothing is written or removed before OK.
                Assert.False(waam.WaitForExit(15000))
                Assert.False(File.Exists(Path.Combine(folder, "WIC Participant List.lnk")))
                Assert.True(File.Exists(Path.Combine(folder, "WIC Financial Management.lnk")))
                ' OK, where the window opens on the display.
                Click(592, 400)
                Assert.True(waam.WaitForExit(60000))
            Finally
                If Not waam.HasExited Then waam.Kill()
            End Try
        End Using

        Dim link As Byte() = File.ReadAllBytes(Path.Combine(folder, "WIC Participant List.lnk"))
        Assert.Equal(&H4C, BitConverter.ToInt32(link, 0))
        Assert.Contains(Path.Combine(bin, "WicApploader.exe"), System.Text.Encoding.Default.GetString(link))
        Assert.True(File.Exists(Path.Combine(folder, "WIC Vendor List.lnk")))
        Assert.False(File.Exists(Path.Combine(folder, "WIC Financial Management.lnk")))
        If made Then Directory.Delete(startMenu, True)
    End Sub

End Class
