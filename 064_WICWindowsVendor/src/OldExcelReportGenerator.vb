' Drives an Excel report defined by a subclass on a background thread. GenerateReport records
' whether to show the result, takes the BackgroundWorker from the subclass and hands control to
' its criteria step. The worker's DoWork handler then runs these steps in order: data generation,
' template copy, sheet population, save and optional display. Subclasses supply the worker, the
' data step, the sheet filling and the window state, and they set SourcePath and DestinationPath
' before the work runs. Every step after OpenReport shares the single Excel instance held in
' mExcelApp.
Imports Wic.Windows.FoodInstruments
Imports Wic.Shared.ExcelConstants
Imports Wic.Common
Imports Wic.Reporting
Imports System.IO
Imports Wic.Utilities
Imports Wic.LocalCache

<CLSCompliant(False)> _
Public MustInherit Class OldExcelReportGenerator

    Private mExcelApp As Microsoft.Office.Interop.Excel.Application = Nothing
    Private mSourcePath As String
    Private mDestinationPath As String
    Private mDisplay As Boolean = True

    ''' <summary>
    ''' Declared WithEvents so that the DoWork handler below attaches to whichever worker
    ''' GetCriteriaWorker returns.
    ''' </summary>
    Private WithEvents mWorker As System.ComponentModel.BackgroundWorker

    Protected MustOverride Function GetCriteriaWorker() As System.ComponentModel.BackgroundWorker

    Protected MustOverride Sub GetCriteria(ByVal owner As System.Windows.Forms.IWin32Window)

    Protected MustOverride Function GenerateReportData(ByRef failureMessage As String) As Boolean

    Protected MustOverride Sub PopulateSheets(ByVal excelApp As Microsoft.Office.Interop.Excel.Application)

    Protected MustOverride Function GetWindowState() As Microsoft.Office.Interop.Excel.XlWindowState

    ''' <summary>
    ''' Nothing in this class starts the worker, so DoWork runs only once the worker stored in
    ''' mWorker is started after this call.
    ''' </summary>
    Public Sub GenerateReport(ByVal display As Boolean, ByVal owner As System.Windows.Forms.IWin32Window)
        mDisplay = display
        mWorker = GetCriteriaWorker()
        GetCriteria(owner)
    End Sub

    ''' <summary>
    ''' Reports progress at 10, 60, 70, 80 and 90, and ReportProgress throws unless the supplied
    ''' worker has WorkerReportsProgress enabled. e.Result receives the Boolean from
    ''' GenerateReportData whether or not the report is built.
    ''' </summary>
    Private Sub mWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles mWorker.DoWork
        Try
            Dim stopWatch As Stopwatch = Stopwatch.StartNew
            mWorker.ReportProgress(10, "Retrieving report data...")

            Dim failureMessage As String = String.Empty

            Dim result As Boolean = GenerateReportData(failureMessage)
            e.Result = result

            If result Then
                mWorker.ReportProgress(60, "Creating the report...")
                OpenReport()

                mWorker.ReportProgress(70, "Populating the report with data...")
                PopulateSheets(mExcelApp)

                mWorker.ReportProgress(80, "Saving the report...")
                SaveReport()

                mWorker.ReportProgress(90, "Displaying the report...")
                If mDisplay Then
                    DisplayReport()
                End If
            Else
                Dim tempMessage As String = String.Empty
                mWorker.ReportProgress(0, "")

                ' InStr returns 0 when the text is absent, so a destination containing
                ' CostNeutrality selects the first title, and that test runs before the
                ' CostContain test.
                If InStr(mDestinationPath, "CostNeutrality") > 0 Then
                    tempMessage = "Genereate Cost Neutrality Spreadsheet"
                ElseIf InStr(mDestinationPath, "CostContain") > 0 Then
                    tempMessage = "Genereate Cost Containment Spreadsheet"
                Else
                    tempMessage = "Genereate Spreadsheet"
                End If
                MsgBox(failureMessage, MsgBoxStyle.OkOnly, tempMessage)
            End If

            Dim timeSpan As TimeSpan = stopWatch.Elapsed
        Catch ex As Exception
            ' Closes the workbook without saving, quits Excel and releases the COM object, then
            ' deletes the partly written copy so a later run can copy the template to the same
            ' path again.
            If Not mExcelApp Is Nothing Then
                mExcelApp.ActiveWorkbook.Close(False)
                mExcelApp.Quit()
                System.Runtime.InteropServices.Marshal.ReleaseComObject(mExcelApp)
            End If
            With My.Computer.FileSystem
                If .FileExists(mDestinationPath) Then
                    .DeleteFile(mDestinationPath)
                End If
            End With


            ex.Data.Add("Stack Trace", ex.StackTrace)
            ' Throw ex restarts the exception's stack trace at this point, so the original trace
            ' survives only in the Data entry added just above.
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' The template file to copy, which must exist before OpenReport runs or CopyReport throws.
    ''' </summary>
    Protected Property SourcePath() As String
        Get
            Return mSourcePath
        End Get
        Set(ByVal value As String)
            mSourcePath = value
        End Set
    End Property
    ''' <summary>
    ''' Path of the working copy, which also selects the failure title in DoWork and is deleted
    ''' there on any exception.
    ''' </summary>
    Protected Property DestinationPath() As String
        Get
            Return mDestinationPath
        End Get
        Set(ByVal value As String)
            mDestinationPath = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the template first and opens the copy in a new Excel instance, so the template file
    ''' itself is never opened or changed.
    ''' </summary>
    Protected Sub OpenReport()
        Try
            Dim stopWatch As Stopwatch = Stopwatch.StartNew
            CopyReport()
            mExcelApp = New Microsoft.Office.Interop.Excel.ApplicationClass()
            mExcelApp.Workbooks.Open(mDestinationPath)
            Dim timeSpan As TimeSpan = stopWatch.Elapsed
        Catch ex As Exception
            ex.Data.Add("Application Access Failure", "Unable to open the report in Excel.")
            Throw
        End Try
    End Sub

    Private Sub CopyReport()
        Try
            Dim stopWatch As Stopwatch = Stopwatch.StartNew
            If Not File.Exists(mSourcePath) Then
                Throw New Exception(mSourcePath & " file does not exist.")
            End If

            With My.Computer.FileSystem
                ' CopyFile without an overwrite argument fails when the destination already
                ' exists. Resetting the attributes afterwards clears a read-only flag carried over
                ' from the template, so SaveReport can write.
                .CopyFile(mSourcePath, mDestinationPath)
                .GetFileInfo(mDestinationPath).Attributes = FileAttributes.Normal
            End With

            Dim timeSpan As TimeSpan = stopWatch.Elapsed
        Catch ex As Exception
            ex.Data.Add("File Access Failure", "Unable to copy the Excel template file.")
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Saves whichever workbook is active, which is the one OpenReport opened unless PopulateSheets
    ''' activates another.
    ''' </summary>
    Protected Sub SaveReport()
        Try
            Dim stopWatch As Stopwatch = Stopwatch.StartNew
            mExcelApp.ActiveWorkbook.Save()
            Dim timeSpan As TimeSpan = stopWatch.Elapsed
        Catch ex As Exception
            ex.Data.Add("File Access Failure", "Unable to save the report.")
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Called only when display was requested; otherwise Excel stays running invisibly with the
    ''' saved workbook open, and nothing in this class quits it.
    ''' </summary>
    Protected Sub DisplayReport()
        Dim stopWatch As Stopwatch = Stopwatch.StartNew
        With mExcelApp
            .Application.WindowState = GetWindowState()
            .Visible = True
        End With
        Dim timeSpan As TimeSpan = stopWatch.Elapsed
    End Sub

End Class
