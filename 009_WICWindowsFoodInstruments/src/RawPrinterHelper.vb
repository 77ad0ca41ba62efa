''' <summary>
''' Sends a print job to a printer by name as raw bytes through the Windows print spooler, so the
''' printer receives the PJL/PCL commands of the check job exactly as built, with no driver
''' rendering in between.
''' </summary>
Public NotInheritable Class RawPrinterHelper

    <System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, CharSet:=System.Runtime.InteropServices.CharSet.Ansi)> _
    Private Class DOCINFOA
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)> Public pDocName As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)> Public pOutputFile As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)> Public pDataType As String
    End Class

    <System.Runtime.InteropServices.DllImport("winspool.Drv", EntryPoint:="OpenPrinterA", SetLastError:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, ExactSpelling:=True)> _
    Private Shared Function OpenPrinter(<System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStr)> ByVal szPrinter As String, ByRef hPrinter As IntPtr, ByVal pd As IntPtr) As Boolean
    End Function

    <System.Runtime.InteropServices.DllImport("winspool.Drv", EntryPoint:="ClosePrinter", SetLastError:=True, ExactSpelling:=True)> _
    Private Shared Function ClosePrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function

    <System.Runtime.InteropServices.DllImport("winspool.Drv", EntryPoint:="StartDocPrinterA", SetLastError:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, ExactSpelling:=True)> _
    Private Shared Function StartDocPrinter(ByVal hPrinter As IntPtr, ByVal level As Integer, <System.Runtime.InteropServices.In(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPStruct)> ByVal di As DOCINFOA) As Boolean
    End Function

    <System.Runtime.InteropServices.DllImport("winspool.Drv", EntryPoint:="EndDocPrinter", SetLastError:=True, ExactSpelling:=True)> _
    Private Shared Function EndDocPrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function

    <System.Runtime.InteropServices.DllImport("winspool.Drv", EntryPoint:="StartPagePrinter", SetLastError:=True, ExactSpelling:=True)> _
    Private Shared Function StartPagePrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function

    <System.Runtime.InteropServices.DllImport("winspool.Drv", EntryPoint:="EndPagePrinter", SetLastError:=True, ExactSpelling:=True)> _
    Private Shared Function EndPagePrinter(ByVal hPrinter As IntPtr) As Boolean
    End Function

    <System.Runtime.InteropServices.DllImport("winspool.Drv", EntryPoint:="WritePrinter", SetLastError:=True, ExactSpelling:=True)> _
    Private Shared Function WritePrinter(ByVal hPrinter As IntPtr, ByVal pBytes As IntPtr, ByVal dwCount As Integer, ByRef dwWritten As Integer) As Boolean
    End Function

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Writes the bytes as one RAW document of one page. True when every byte was written; False
    ''' when the printer could not be opened or the spooler refused the job or the data.
    ''' </summary>
    Public Shared Function SendBytesToPrinter(ByVal printerName As String, ByVal pBytes As IntPtr, ByVal dwCount As Integer) As Boolean
        Dim hPrinter As IntPtr = IntPtr.Zero
        Dim di As New DOCINFOA()
        Dim dwWritten As Integer = 0
        Dim success As Boolean = False

        di.pDocName = "WIC Benefits"
        di.pDataType = "RAW"

        If OpenPrinter(printerName, hPrinter, IntPtr.Zero) Then
            If StartDocPrinter(hPrinter, 1, di) Then
                If StartPagePrinter(hPrinter) Then
                    success = WritePrinter(hPrinter, pBytes, dwCount, dwWritten)
                    EndPagePrinter(hPrinter)
                End If
                EndDocPrinter(hPrinter)
            End If
            ClosePrinter(hPrinter)
        End If

        Return success AndAlso dwWritten = dwCount
    End Function

    ''' <summary>
    ''' Sends the text as ANSI bytes (one byte a character) to the named printer.
    ''' </summary>
    Public Shared Function SendStringToPrinter(ByVal printerName As String, ByVal text As String) As Boolean
        Dim dwCount As Integer = text.Length
        Dim pBytes As IntPtr = System.Runtime.InteropServices.Marshal.StringToCoTaskMemAnsi(text)
        Try
            Return SendBytesToPrinter(printerName, pBytes, dwCount)
        Finally
            System.Runtime.InteropServices.Marshal.FreeCoTaskMem(pBytes)
        End Try
    End Function

End Class
