' Writes timestamped lines, tagged with the running executable's path, to a per-day log file under
' the system directory, filtered by a level read once from app settings. Each write takes a shared
' lock, works out the day's file name, opens the file for append, writes one line and closes it,
' so no stream stays open between calls.
Imports System
Imports System.IO
Imports System.Configuration

Public Class Logger

    Private Shared mConfigLogLevel As String

    Public Shared Property ConfigLogLevel() As String
        Get
            Return mConfigLogLevel
        End Get
        Set(ByVal value As String)
            mConfigLogLevel = value
        End Set
    End Property

    ''' <summary>
    ''' Lower numbers are more severe; a message is written when the configured number is at least
    ''' the message's, so DEBUG (100) admits every level and OFF (0) admits none.
    ''' </summary>
    Public Enum Priority As Integer
        OFF = 0
        DEBUG = 100
        INFO = 75
        WARN = 50
        [ERROR] = 25
        FATAL = 10
    End Enum

    Private Shared sw As StreamWriter
    Private Shared CurrentLogFileName As String = ""
    Private Shared ReadOnly mLogLock As New Object

    ''' <summary>
    ''' Runs once before first use; if the key is absent ConfigLogLevel stays Nothing, which Append
    ''' maps to OFF.
    ''' </summary>
    Shared Sub New()
        If ConfigurationSettings.AppSettings("DRALENIA.BPDS.Logger.Level") IsNot Nothing Then
            ConfigLogLevel = ConfigurationSettings.AppSettings("DRALENIA.BPDS.Logger.Level").ToString().ToUpper
        End If
    End Sub

    ''' <summary>
    ''' Must run inside mLogLock because it replaces the shared writer and file name; when the local
    ''' date changes, the next write closes the old writer and starts a new file.
    ''' </summary>
    Private Shared Sub CheckforLogRollover()

        Dim newFileName As New Text.StringBuilder

        Dim LogFileDir As String = [IO].Path.Combine(Environment.SystemDirectory, "Logfiles\DRALENIA.BPDS")

        newFileName.Append(LogFileDir)
        If Not Directory.Exists(newFileName.ToString) Then
            Directory.CreateDirectory(newFileName.ToString)
        End If
        newFileName.Append("\")
        newFileName.Append(Now.ToString("yyyyMMdd"))
        newFileName.Append(".log")
        If CurrentLogFileName <> newFileName.ToString Then
            If sw IsNot Nothing Then
                sw.Close()
            End If
            CurrentLogFileName = newFileName.ToString
            If Not File.Exists(CurrentLogFileName) Then
                Dim fs As FileStream = File.Create(CurrentLogFileName)
                fs.Close()
            End If
        End If
        ' Reopens on every call, not only on rollover, because Append and Write close the writer
        ' after each line.
        sw = File.AppendText(CurrentLogFileName)
        newFileName = Nothing
    End Sub

    Public Shared Sub Debug(ByVal message As String)
        Append(message, Priority.DEBUG)
    End Sub
    Public Shared Sub Info(ByVal message As String)
        Append(message, Priority.INFO)
    End Sub
    Public Shared Sub Warn(ByVal message As String)
        Append(message, Priority.WARN)
    End Sub
    Public Shared Sub [Error](ByVal message As String)
        Append(message, Priority.ERROR)
    End Sub
    Public Shared Sub Fatal(ByVal message As String)
        Append(message, Priority.FATAL)
    End Sub

    ''' <summary>
    ''' With "WARN" configured (50), Info at 75 is skipped, while Error at 25 passes 50 &gt;= 25 and
    ''' is written. Any exception is swallowed, so logging never throws to the caller.
    ''' </summary>
    Public Shared Sub Append(ByVal message As String, ByVal level As Priority)
        Dim intLogLevel As Integer = 0
        Select Case ConfigLogLevel
            Case "DEBUG" : intLogLevel = Priority.DEBUG
            Case "INFO" : intLogLevel = Priority.INFO
            Case "WARN" : intLogLevel = Priority.WARN
            Case "ERROR" : intLogLevel = Priority.ERROR
            Case "FATAL" : intLogLevel = Priority.FATAL
            Case Else : intLogLevel = Priority.OFF
        End Select

        Try
            Dim prcApplication As String = Process.GetCurrentProcess().MainModule.FileName
            'If Level is less than or equal to the configured log level
            If (intLogLevel >= level) Then
                SyncLock mLogLock
                    CheckforLogRollover()
                    Try
                    sw.Write("{0} : ", DateTime.Now.ToString("HH:mm:ss:fff"))
                    sw.Write("{0} : ", prcApplication)
                    ' CRLF is replaced before lone LF so a Windows line break becomes one marker
                    ' without a stray CR, keeping each message on one log line.
                    sw.WriteLine(message.Replace(vbCrLf, " \n ").Replace(vbLf, " \n "))
                    sw.Flush()
                    Finally
                    sw.Close()
                    End Try
                End SyncLock
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Same output as Append but with no level check, so it writes even when the level is OFF or
    ''' unset.
    ''' </summary>
    Public Shared Sub Write(ByVal message As String)
        Dim prcApplication As String = Process.GetCurrentProcess().MainModule.FileName
        Try
            SyncLock mLogLock
                CheckforLogRollover()
                Try
                sw.Write("{0} : ", DateTime.Now.ToString("HH:mm:ss:fff"))
                sw.Write("{0} : ", prcApplication)
                sw.WriteLine(message.Replace(vbCrLf, " \n ").Replace(vbLf, " \n "))
                sw.Flush()
                Finally
                sw.Close()
                End Try
            End SyncLock
        Catch
        End Try
    End Sub
End Class
