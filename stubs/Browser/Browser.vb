' A plain stand-in for the web browser (iexplore.exe) that the vendor windows start with a URL they build, written
' for this project's runs and tests: there is no browser here. Each URL it is started with is added, with the time,
' as one line to the file of the appSettings value "BrowserLog" (else BrowserLog.txt under the temp folder), and
' written out; the page itself is not fetched.

Module Browser

    Function Main(ByVal args() As String) As Integer
        Dim url As String = String.Join(" ", args)
        Dim log As String = System.Configuration.ConfigurationManager.AppSettings("BrowserLog")
        If String.IsNullOrEmpty(log) Then log = Path.Combine(Path.GetTempPath(), "BrowserLog.txt")
        File.AppendAllText(log, Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & url & Environment.NewLine)
        Console.WriteLine(url)
        Return 0
    End Function

End Module
