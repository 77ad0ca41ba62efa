' Writes timestamped one-line messages to a daily log file shared by the whole process, filtering
' by a shared priority threshold. Every write takes one lock, calls CheckforLogRollover to choose
' the day's file and open an append stream, writes the line and then closes the stream, so no file
' handle stays open between calls. Append and the five level helpers apply the threshold, while
' Write ignores it. Failures inside the locked write are swallowed, so logging does not disturb
' the caller.
Imports System.IO
Imports System.Diagnostics
Imports System.Text

Namespace WIC.Common


  Public Class Logger

    ''' <summary>
    ''' Lower numbers are more severe. A message is written when ConfigLogLevel &gt;= its level: at
    ''' INFO (75), INFO, WARN, ERROR and FATAL pass but DEBUG (100) does not, and at OFF (0) every
    ''' level is blocked.
    ''' </summary>
    Public Enum Priority
      OFF = 0
      DEBUG = 100
      INFO = 75
      WARN = 50
      [ERROR] = 25
      FATAL = 10
    End Enum

    ''' <summary>
    ''' Reassigned by each rollover check and closed after each write; it is only touched while
    ''' mLock is held.
    ''' </summary>
    Private Shared sw As System.IO.StreamWriter
    Private Shared mLock As New Object

#Region " Property Defs "

    ''' <summary>
    ''' Remembers the last chosen path so that a change of date is seen as a rollover.
    ''' </summary>
    Private Shared CurrentLogFileName As String = ""

    Private Shared mConfigLogLevel As Priority = Priority.INFO
    Public Shared Property ConfigLogLevel() As Priority
      Get
        Return mConfigLogLevel
      End Get
      Set(ByVal Value As Priority)
        mConfigLogLevel = Value
      End Set
    End Property

    Shared Sub New()
      mConfigLogLevel = Priority.INFO
    End Sub

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Uses the first of the two public WIC folders that exists, otherwise a folder under the
    ''' system directory. It creates the Logfiles directory if needed and names the file after the
    ''' current date in yyyyMMdd form with ".log".
    ''' </summary>
    Private Shared Sub CheckforLogRollover()
      Dim sbFileName As New StringBuilder
      If Directory.Exists("C:\Users\Public\GARVANEX\wic\") Then
        sbFileName.Append(Path.Combine("C:\Users\Public\GARVANEX\WIC\", "Logfiles"))
      ElseIf Directory.Exists("C:\Documents and Settings\All Users\garvanex\WIC\") Then
        sbFileName.Append(Path.Combine("C:\Documents and Settings\All Users\garvanex\WIC\", "Logfiles"))
      Else
        sbFileName.Append(Path.Combine(System.Environment.SystemDirectory, "Logfiles\DRALENIA.BPDS"))
      End If
      If Not Directory.Exists(sbFileName.ToString) Then
        Directory.CreateDirectory(sbFileName.ToString)
      End If

      sbFileName.Append("\")
      sbFileName.Append(Now.ToString("yyyyMMdd"))
      sbFileName.Append(".log")

      ' A new path means a new day or first use: the previous stream is closed, and an empty file
      ' is created if none exists yet.
      If sbFileName.ToString <> Logger.CurrentLogFileName Then
        ' roll over
        If Not sw Is Nothing Then
          sw.Close()
        End If
        Logger.CurrentLogFileName = sbFileName.ToString

        If Not File.Exists(Logger.CurrentLogFileName) Then
          Dim fstrm As FileStream = File.Create(Logger.CurrentLogFileName)
          fstrm.Close()
        End If
      End If
      ' Opens a fresh append stream on every call, even when the path is unchanged, and the caller
      ' must close it.
      sw = File.AppendText(Logger.CurrentLogFileName)
      sbFileName = Nothing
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

    Public Shared Sub Append(ByVal message As String, ByVal level As Priority)
      Dim sFilename As String
      ' Any exception inside this block, such as a denied directory, is caught and discarded.
      Try
        sFilename = Process.GetCurrentProcess.MainModule.FileName()
        ' Callers above the threshold return without locking or touching the file.
        If mConfigLogLevel >= level Then
          SyncLock mLock
            CheckforLogRollover()
            Try
            ' insure that timestamp appears ONLY ONCE at the beginning of the line
            sw.Write("{0} : ", DateTime.Now.ToString("HH:mm:ss:fff"))
            sw.Write("{0} : ", sFilename)
            'do not permit embedded crlf within a logged item
            sw.WriteLine(message.Replace(vbCrLf, " \n ").Replace(vbLf, " \n "))
            sw.Flush()
            Finally
            ' Closing in Finally releases the file even when a write fails, so the next call can
            ' reopen it.
            sw.Close()
            End Try
          End SyncLock
        End If
      Catch ex As Exception
      End Try
    End Sub

    ''' <summary>
    ''' Writes regardless of ConfigLogLevel, even at OFF. The process lookup sits outside the Try,
    ''' so a failure there reaches the caller.
    ''' </summary>
    Public Shared Sub Write(ByVal message As String)
      Dim sFilename As String
      sFilename = Process.GetCurrentProcess.MainModule.FileName()
      Try
        SyncLock mLock
          CheckforLogRollover()
          Try
          ' insure that timestamp appears ONLY ONCE at the beginning of the line
          sw.Write("{0} : ", DateTime.Now.ToString("HH:mm:ss:fff"))
          sw.Write("{0} : ", sFilename)
          sw.WriteLine(message.Replace(vbCrLf, " \n ").Replace(vbLf, " \n "))
          sw.Flush()
          Finally
          sw.Close()
          End Try
        End SyncLock
      Catch ex As Exception
      End Try
    End Sub
#End Region

  End Class

End Namespace
