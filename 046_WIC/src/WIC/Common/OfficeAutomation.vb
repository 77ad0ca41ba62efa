' Starts, configures and shuts down Excel, Word and PowerPoint through COM interop, and adds a few
' Excel and Word helpers. Each Create method builds the application object and passes it to the
' matching Set…Visible method. Those methods tie display, alert and event settings to one
' visibility flag, and may release the COM wrapper when the instance is shown. The Close methods
' close every open workbook, document or presentation, quit the application and release its
' wrapper; CloseExcel also posts WM_QUIT to the Excel main window. GetExcelSaveAsFileName runs a
' hidden Excel only to pick the file format offered in a save dialog, and closes it in a Finally
' block.
Imports System.Runtime.InteropServices
Imports System.Reflection
Imports DRALENIA.BPDS.DataAccess

Imports Microsoft.Office.Interop

Namespace WIC.Common

    <CLSCompliant(False)> _
    Public Class OfficeAutomation

#Region " PostMessage API "
        ''' <summary>
        ''' Win32 PostMessage queues a message to a window's thread and returns without waiting for
        ''' it to be handled.
        ''' </summary>
        Private Declare Function PostMessage Lib "user32" Alias "PostMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

        Private Class Constants
            ''' <summary>
            ''' WM_QUIT asks the receiving thread's message loop to end.
            ''' </summary>
            Public Const WM_QUIT As Integer = &H12
            Public Const POWERPOINT_ALERTS As Integer = &H2
            Public Const POWERPOINT_NOALERTS As Integer = &H1
            Public Const POWERPOINT_NOTVISIBLE As Integer = &H0
            Public Const POWERPOINT_VISIBLE As Integer = &HFFFFFFFF
            Public Const WORD_ALERTS As Integer = &HFFFFFFFF
            Public Const WORD_MEASUREMENTUNITS As Integer = &H3
            Public Const WORD_NOALERTS As Integer = &H0
        End Class

        ''' <summary>
        ''' Posts WM_QUIT with zero parameters to the given window handle, so the caller must read
        ''' the handle before the application object is quit and released.
        ''' </summary>
        Private Shared Sub PostQuitMessage(ByVal hWnd As Integer)
            PostMessage(hWnd, Constants.WM_QUIT, 0, 0)
        End Sub
#End Region

#Region " Create Method(s) "
        ''' <summary>
        ''' Returns a new Excel instance, hidden by default; when bVisible and bReleaseIfVisible are
        ''' both True, the returned object has already been passed to Marshal.ReleaseComObject in
        ''' SetExcelVisible.
        ''' </summary>
        Public Shared Function CreateExcel(Optional ByVal bVisible As Boolean = False, Optional ByVal bReleaseIfVisible As Boolean = False) As Excel.Application
            Dim oExcel As Excel.Application = New Excel.ApplicationClass
            SetExcelVisible(oExcel, bVisible, bReleaseIfVisible)
            Return oExcel
        End Function

        Public Shared Function CreatePowerPoint(Optional ByVal bVisible As Boolean = False, Optional ByVal bReleaseIfVisible As Boolean = False) As PowerPoint.Application
            Dim oPowerPoint As PowerPoint.Application = New PowerPoint.ApplicationClass
            SetPowerPointVisible(oPowerPoint, bVisible, bReleaseIfVisible)
            Return oPowerPoint
        End Function

        ''' <summary>
        ''' Returns the concrete Word.ApplicationClass rather than the interface, matching the
        ''' parameter types of SetWordVisible and CloseWord.
        ''' </summary>
        Public Shared Function CreateWord(Optional ByVal bVisible As Boolean = False, Optional ByVal bReleaseIfVisible As Boolean = False) As Word.ApplicationClass
            Dim oWord As New Word.ApplicationClass
            SetWordVisible(oWord, bVisible, bReleaseIfVisible)
            Return oWord
        End Function
#End Region

#Region " Close Method(s) "
        Public Shared Sub CloseExcel(ByRef oExcel As Excel.Application)
            ' On Error Resume Next lets each later step run even if an earlier one fails, so a
            ' workbook that will not close still lets Quit, the release and the quit message
            ' happen.
            On Error Resume Next

            If Not oExcel Is Nothing Then
                ' Close(False) discards unsaved changes, so no save prompt holds up the shutdown.
                For Each oExcelWorkbook As Excel.Workbook In oExcel.Workbooks
                    oExcelWorkbook.Close(False)
                Next

                ' The window handle is read first because a released COM wrapper can no longer be
                ' queried; WM_QUIT is then posted to that handle as the last step.
                Dim h As Integer = oExcel.Hwnd
                oExcel.Quit()
                System.Runtime.InteropServices.Marshal.ReleaseComObject(oExcel)
                PostQuitMessage(h)
            End If
        End Sub

        Public Shared Sub ClosePowerPoint(ByRef oPowerPoint As PowerPoint.Application)
            ' Errors from any step are ignored so the remaining shutdown steps still run.
            On Error Resume Next

            If Not oPowerPoint Is Nothing Then
                For Each Presentation As PowerPoint.PresentationClass In oPowerPoint.Presentations
                    Presentation.Close()
                Next

                oPowerPoint.Quit()
                System.Runtime.InteropServices.Marshal.ReleaseComObject(oPowerPoint)
            End If
        End Sub

        Public Shared Sub CloseWord(ByRef oWord As Word.ApplicationClass)
            On Error Resume Next

            If Not oWord Is Nothing Then
                ' Each open document is closed without saving, and Quit is also told not to save
                ' changes.
                For Each iDocument As Word.Document In oWord.Documents
                    iDocument.Close(False)
                Next

                oWord.Quit(False, Missing.Value, Missing.Value)
                System.Runtime.InteropServices.Marshal.ReleaseComObject(oWord)
            End If
        End Sub
#End Region

#Region " *.Visible Method(s) "
        ''' <summary>
        ''' Ties every listed display, alert, animation, event and sound setting to bVisible, so a
        ''' hidden instance runs without dialogs or event procedures firing. A Nothing reference is
        ''' ignored. When shown with bReleaseIfVisible True, the COM wrapper is released while the
        ''' caller's variable still refers to it, so the caller must not use it afterwards. The
        ''' default here is True, while the Create methods default it to False.
        ''' </summary>
        Public Shared Sub SetExcelVisible(ByRef oExcel As Excel.Application, ByVal bVisible As Boolean, Optional ByVal bReleaseIfVisible As Boolean = True)
            If Not oExcel Is Nothing Then
                With oExcel
                    .Visible = bVisible
                    .DisplayAlerts = bVisible
                    .EnableAnimations = bVisible
                    .EnableEvents = bVisible
                    .EnableLargeOperationAlert = bVisible
                    .EnableSound = bVisible
                End With

                If bVisible = True Then
                    If bReleaseIfVisible = True Then
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(oExcel)
                    End If
                End If
            End If
        End Sub

        Public Shared Sub SetPowerPointVisible(ByRef oPowerPoint As PowerPoint.ApplicationClass, ByVal bVisible As Boolean, Optional ByVal bReleaseIfVisible As Boolean = True)

        End Sub

        ''' <summary>
        ''' Same pattern as SetExcelVisible, applied to Word. Alerts, screen updating and several
        ''' option prompts follow bVisible, and DoNotPromptForConvert takes its inverse. The
        ''' address, paper size, unit and save-interval options are set the same way in both states.
        ''' </summary>
        Public Shared Sub SetWordVisible(ByRef oWord As Word.ApplicationClass, ByVal bVisible As Boolean, Optional ByVal bReleaseIfVisible As Boolean = True)
            If Not oWord Is Nothing Then
                With oWord
                    .Visible = bVisible
                    .DisplayAlerts = If(bVisible, Word.WdAlertLevel.wdAlertsAll, Word.WdAlertLevel.wdAlertsNone)

                    .ScreenUpdating = bVisible

                    .Options.DoNotPromptForConvert = Not bVisible
                    .Options.IgnoreInternetAndFileAddresses = True
                    .Options.MapPaperSize = True
                    .Options.LocalNetworkFile = bVisible
                    .Options.MeasurementUnit = Word.WdMeasurementUnits.wdPoints
                    .Options.BackgroundOpen = bVisible
                    .Options.BackgroundSave = bVisible
                    .Options.SaveNormalPrompt = bVisible
                    .Options.SavePropertiesPrompt = bVisible
                    ' A SaveInterval of 0 turns off Word's timed AutoRecover saves.
                    .Options.SaveInterval = 0
                    .Options.FormatScanning = bVisible
                End With
                If bVisible = True Then
                    If bReleaseIfVisible = True Then
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(oWord)
                    End If
                End If
            End If
        End Sub
#End Region

        ''' <summary>
        ''' Gives the worksheet row limit for a file format: xlWorkbookDefault gives 1048576, and
        ''' xlWorkbookNormal or xlExcel8 give 65536. Any other format matches no case, and the
        ''' function returns 0, the Integer default.
        ''' </summary>
        Public Shared Function GetExcelMaximumRows(ByVal XlFileFormat As Excel.XlFileFormat) As Integer
            Select Case XlFileFormat
                Case Excel.XlFileFormat.xlWorkbookDefault
                    Return 1048576
                Case Excel.XlFileFormat.xlWorkbookNormal, Excel.XlFileFormat.xlExcel8
                    Return 65536
            End Select
        End Function

        ''' <summary>
        ''' Returns the path the user picks in a save dialog, or Nothing if the dialog is not
        ''' confirmed with OK.
        ''' </summary>
        Public Shared Function GetExcelSaveAsFileName() As String
            Dim oExcel As Excel.Application = Nothing
            Dim oExcelFileExtension As String = Nothing
            Dim oExcelFileFilter As String = Nothing
            Dim oExcelFileName As String = Nothing

            Try
                oExcel = CreateExcel()
                ' Setting DefaultSaveFormat to the Open XML workbook format acts as a probe: if
                ' the running Excel rejects it, the Catch falls back to the older .xls format. The
                ' dialog's extension and filter then follow whichever format was accepted.
                Try
                    oExcel.DefaultSaveFormat = Excel.XlFileFormat.xlOpenXMLWorkbook
                    oExcelFileExtension = ".xlsx"
                    oExcelFileFilter = "Excel Files (*.xlsx)|*.xlsx"
                Catch ex As Exception
                    oExcel.DefaultSaveFormat = Excel.XlFileFormat.xlWorkbookNormal
                    oExcelFileExtension = ".xls"
                    oExcelFileFilter = "Excel Files (*.xls)|*.xls"
                End Try

                Using saveFileDialog As New SaveFileDialog()
                    saveFileDialog.AddExtension = True
                    saveFileDialog.CreatePrompt = False
                    saveFileDialog.DefaultExt = oExcelFileExtension
                    saveFileDialog.Filter = oExcelFileFilter
                    saveFileDialog.FilterIndex = 1
                    ' With OverwritePrompt False, choosing an existing file returns its name with
                    ' no warning.
                    saveFileDialog.OverwritePrompt = False
                    saveFileDialog.ShowHelp = False
                    saveFileDialog.Title = "Save As"
                    saveFileDialog.ValidateNames = True
                    If saveFileDialog.ShowDialog() = DialogResult.OK Then
                        oExcelFileName = saveFileDialog.FileName
                    End If
                End Using
            Finally
                ' Runs even if the dialog throws; CloseExcel ignores a Nothing reference, which is
                ' what remains if CreateExcel itself failed.
                CloseExcel(oExcel)
            End Try

            Return oExcelFileName
        End Function

        ''' <summary>
        ''' Switches Word's active printer through the WordBasic FilePrintSetup command with
        ''' DoNotSetAsSysDefault, leaving the Windows default printer unchanged. It then sets both
        ''' tray settings of the document's page setup. A negative PrinterTray skips the tray step;
        ''' any other value is cast straight to WdPaperTray, so the caller must pass a valid tray
        ''' value.
        ''' </summary>
        Public Shared Sub SetPrinter(ByVal oDocument As Word.Document, ByVal PrinterName As String, ByVal PrinterTray As Integer)
            oDocument.Application.WordBasic.FilePrintSetup(Printer:=PrinterName, DoNotSetAsSysDefault:=1)

            If PrinterTray >= 0 Then
                oDocument.PageSetup.FirstPageTray = CType(PrinterTray, Word.WdPaperTray)
                oDocument.PageSetup.OtherPagesTray = CType(PrinterTray, Word.WdPaperTray)
            End If
        End Sub

    End Class

End Namespace
