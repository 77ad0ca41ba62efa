' Prints the letters and address labels for one issue batch. Both print methods fetch the batch's
' letters by the ID given to the constructor and drop any household not in OnlyTheseHouseholds
' when that list is set. They log one item for each household, or a single message when no letters
' are left. Letters are merged through a field definition and sent to the workstation's report
' printer. Labels are first saved as a CSV in a folder taken from the "BatchIssue"/"LetterArchive"
' CommRequest row, then merged to the printer the caller passes in.
Imports WIC.FoodInstruments
Public Class BatchIssuePrinter
#Region "Declarations"
    Private mBatchID As Integer
    ''' <summary>
    ''' Used only as the caption of the message boxes that PrintLabels shows.
    ''' </summary>
    Private mWindowsTitle As String
    ''' <summary>
    ''' Nothing means every household is printed. An empty list removes all rows, so the method only
    ''' logs that nothing was found.
    ''' </summary>
    Private mOnlyTheseHouseholds As List(Of String)
#End Region
#Region "Constructor"
    Public Sub New(ByVal BatchID As Integer, ByVal WindowsTitle As String)
        mBatchID = BatchID
        mWindowsTitle = WindowsTitle
    End Sub
#End Region

    ''' <summary>
    ''' Read again on each print call, so changing it between calls changes the filter for later
    ''' calls.
    ''' </summary>
    Public Property OnlyTheseHouseholds() As List(Of String)
        Get
            Return mOnlyTheseHouseholds
        End Get
        Set(ByVal Value As List(Of String))
            mOnlyTheseHouseholds = Value
        End Set
    End Property

    Public Sub PrintLetters(ByRef retLog As WIC.Common.Log)
        Dim ds As WIC.FoodInstruments.BatchIssueLetters = New WIC.FoodInstruments.BatchIssueLetters()

        ds = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().GetBatchIssueLetters(mBatchID)

        ' Remove any unwanted households from the ds
        If mOnlyTheseHouseholds IsNot Nothing Then
            ' The loop runs backwards so that RemoveAt never shifts an item that has not been
            ' checked yet. For example, with three rows, removing index 2 leaves indexes 0 and 1
            ' where they were.
            For i As Integer = ds.Count - 1 To 0 Step -1
                If Not mOnlyTheseHouseholds.Contains(ds(i).HouseholdID) Then
                    ds.RemoveAt(i)
                End If
            Next
        End If

        ' Returning here skips the printer lookup, so an empty batch never raises the
        ' missing-printer exception.
        If ds.Count = 0 Then
            Dim msg As String = "No Letters to print were found."
            retLog.Add(New WIC.Common.LogItem(msg))
            Return
        End If

        Dim cme As WIC.MailMerge.MailMergeEngine = New WIC.MailMerge.MailMergeEngine()
        Dim printerName As String = String.Empty

        Dim printerInfo As WIC.Shared.Settings.PrinterSetting = New WIC.Shared.Settings.PrinterSetting
        printerInfo = WIC.Windows.Common.frmDefaultPrinters.GetReportPrinterName(WIC.Shared.Settings.PrinterType.Report)
        If printerInfo Is Nothing Then
            Throw New ApplicationException("No printer has been specified for this workstation.")
        End If
        cme.PrinterName = printerInfo.PrinterName
        ' The tray comes from the same Report printer setting as the printer name.
        cme.PrinterTrayID = WIC.Windows.Common.frmDefaultPrinters.GetReportTrayKind(WIC.Shared.Settings.PrinterType.Report)

        ' Templates are looked for in a Templates folder one level above the application's base
        ' directory.
        cme.TemplatePath = System.AppDomain.CurrentDomain.BaseDirectory + "..\Templates\"
        cme.DocumentFilename = "BatchIssueLetter.doc"
        cme.SaveOuptut = False
        cme.OutputPath = Environment.GetEnvironmentVariable("Temp") & "\"

        Dim reportDef As WIC.Windows.FoodInstruments.BatchIssueLetterMailMergeFieldDefinition = New WIC.Windows.FoodInstruments.BatchIssueLetterMailMergeFieldDefinition
        ' The field definition gets the filtered collection, so removed households are not merged.
        reportDef.DataSource = ds
        cme.CreateReport(reportDef)

        ' These entries are written only after CreateReport returns, so a failed merge logs no
        ' household.
        For Each bil As WIC.FoodInstruments.BatchIssueLetter In ds
            Dim msg As String = String.Format("Printed Letter for Household ID {0}.", bil.HouseholdID)
            retLog.Add(New WIC.Common.LogItem(msg))
        Next

    End Sub


    ''' <summary>
    ''' Setup problems are shown in a message box and end the method without adding anything to
    ''' retLog.
    ''' </summary>
    Public Sub PrintLabels(ByVal PrinterName As String, ByRef retLog As WIC.Common.Log)

        Dim commReqs As WIC.Security.CommRequests = WIC.ServiceAgents.Instance.SecurityServicesAgent().GetCommRequests("BatchIssue", "LetterArchive")
        If commReqs.Count = 0 Then
            MsgBox("The CommRequest table needs a row for 'BatchIssue' and 'LetterArchive'. ", MsgBoxStyle.Exclamation, mWindowsTitle)
            Exit Sub
        End If
        ' Only the first matching CommRequest row is used.
        Dim OutBoundFolder As String = commReqs(0).OutBoundFolder
        If IO.Directory.Exists(OutBoundFolder) = False Then
            MsgBox("The CommRequest OutBoundFolder is invalid for row 'BatchIssue' - 'LetterArchive'. ", MsgBoxStyle.Exclamation, mWindowsTitle)
            Exit Sub
        End If

        Dim ds As WIC.FoodInstruments.BatchIssueLetters = New WIC.FoodInstruments.BatchIssueLetters()

        ds = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().GetBatchIssueLetters(mBatchID)

        ' Remove any unwanted households from the ds
        If mOnlyTheseHouseholds IsNot Nothing Then
            For i As Integer = ds.Count - 1 To 0 Step -1
                If Not mOnlyTheseHouseholds.Contains(ds(i).HouseholdID) Then
                    ds.RemoveAt(i)
                End If
            Next
        End If

        If ds.Count = 0 Then
            Dim msg As String = "No Labels to print were found."
            retLog.Add(New WIC.Common.LogItem(msg))
            Return
        End If

        Dim strcsv As String = ds.GetMailMergeDataSource()
        ' The file is named after the batch, so batch 42 gives 42.CSV. WriteAllText replaces any
        ' file already there, so reprinting a batch overwrites the earlier CSV.
        Dim outFileName As String = System.IO.Path.Combine(OutBoundFolder, mBatchID & ".CSV")

        System.IO.File.WriteAllText(outFileName, strcsv)
        Dim cme As WIC.MailMerge.MailMergeEngine = New WIC.MailMerge.MailMergeEngine()
        cme.PrinterName = PrinterName
        cme.TemplatePath = System.AppDomain.CurrentDomain.BaseDirectory + "..\Templates\"
        cme.DocumentFilename = "AddressLabels.doc"
        cme.SaveOuptut = False
        cme.OutputPath = Environment.GetEnvironmentVariable("Temp") & "\"
        ' The same CSV text that was saved is passed straight to the merge engine, not a field
        ' definition.
        cme.CreateReport(strcsv)

        For Each bil As WIC.FoodInstruments.BatchIssueLetter In ds
            Dim msg As String = String.Format("Printed Label for Household ID {0}.", bil.HouseholdID)
            retLog.Add(New WIC.Common.LogItem(msg))
        Next
    End Sub

End Class
