Imports System.IO

Namespace WIC.Common

  Public Class LogHandler
    Implements IDisposable

#Region "Member Variables"

    Private mFilename As String
    Private mStreamWriter As StreamWriter
    Private mDisposed As Boolean

#End Region

#Region "Constructors"

    Public Sub New(ByVal FileName As String)
      ' If a non-empty string is given for the filename then assign in
      ' for use by the OpenFile method
      If FileName.Trim.Length > 0 Then
        Me.mFilename = FileName
      Else
        Throw New FileNotFoundException
      End If

      ' Open the file so it is available for future writes
      Me.OpenFile()

    End Sub

#End Region

#Region "Public Methods"

    ''' <Summary>Writes a log string to the file</Summary>
    ''' <Param name="LogMessage">The string to write to the file</Param>
    ''' <Remarks>This method prepends the year, month, day and time to the file as
    ''' specified by the system clock and adds a dash prior to the logMessage string
    ''' that is sent into this method.</Remarks>
    Public Sub WriteLog(ByVal LogMessage As String)
      Me.mStreamWriter.WriteLine(Date.Now.ToString() & " - " & LogMessage)
    End Sub

#End Region

    Public Sub Dispose() Implements IDisposable.Dispose
      ' Call method to take care of clearing resources and garbage
      ' collection
      Me.ClearResources()
      System.GC.SuppressFinalize(Me)
    End Sub

#Region "Private Methods"

    Private Sub OpenFile()

      ' If the file exists then open and append to the end of the file.
      ' Otherwise, create a new file and open it.
      If File.Exists(Me.mFilename) Then
        Me.mStreamWriter = File.AppendText(Me.mFilename)
      Else
        Me.mStreamWriter = File.CreateText(Me.mFilename)
      End If

    End Sub

    Private Sub ClearResources()

      ' Close the stream to the file and deallocate the streamwriter
      ' from memory
      Me.mStreamWriter.Close()
      Me.mStreamWriter = Nothing

    End Sub

#End Region


  End Class
End Namespace
