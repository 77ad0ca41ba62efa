' Lets the user pick a default printer and paper tray for checks, documents and reports, editing a
' PrinterSettings collection that the caller assigns before showing the form. On Load,
' LoadPrinterSettings binds each printer combo to the installed printer names, headed by "[None]",
' and restores the saved selections. Choosing a printer fills its tray combo through AddTrays. On
' OK, Verify and VerifyBasedOnType throw a FormVerificationException when a rule is broken;
' otherwise each printer type is updated in, or removed from, the collection. The shared Get*
' functions read the current user's settings and show this dialog when the printer for a type is
' missing, set to "[None]" or rejected by HasValidPrinter, then return that printer's setting,
' tray number or tray kind.
Imports System.Drawing.Printing
Imports WIC.Shared.Settings
Imports DRALENIA.BPDS
Imports WIC.Shared.Security

''' <summary>
''' This windows form was designed to support setting the default printers and a
''' paper source for each used.  This form can be reused by any module that allows
''' the user to print a document or report.
''' </summary>
Partial Public Class frmDefaultPrinters


#Region "Member Variables"
    ''' <summary>
    ''' The collection this form edits. Load only fills the combos when it is set, and btnOk writes
    ''' into this same object through Update and Remove, so the caller reads the result back through
    ''' the PrinterSettings property.
    ''' </summary>
    Private mPrinterSettings As WIC.Shared.Settings.PrinterSettings
    ''' <summary>
    ''' The printer type the calling action needs. VerifyBasedOnType demands a printer other than
    ''' [None] for this type only.
    ''' </summary>
    Private mPrinterType As PrinterType
    ''' <summary>
    ''' Set back to Nothing after a verification passes, so both verify methods recreate it when it
    ''' is Nothing before clearing it.
    ''' </summary>
    Private mBrokenRules As New Rules


    ''' <summary>
    ''' Prefix for the window caption. Load appends the current user's full name.
    ''' </summary>
    Private Const WindowTitle As String = "Default Printers for "
    ''' <summary>
    ''' Placeholder put at index 0 of every printer list, so a SelectedIndex above 0 means a real
    ''' printer is chosen.
    ''' </summary>
    Private Const DefaultNone As String = "[None]"
    ''' <summary>
    ''' These three keys name the tray combo that failed in a broken rule.
    ''' </summary>
    Private Const ChecksSource As String = "CheckPaperSource"
    Private Const DocumentPaperSource As String = "DocumentPaperSource"
    Private Const ReportPaperSource As String = "ReportPaperSource"
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Form and Member Variable Declarations "
    ''' <summary>
    ''' Must be assigned before the form loads, because Load reads it to decide whether to fill the
    ''' combos at all.
    ''' </summary>
    Public Property PrinterSettings() As WIC.Shared.Settings.PrinterSettings
        Get
            Return mPrinterSettings
        End Get
        Set(ByVal value As WIC.Shared.Settings.PrinterSettings)
            mPrinterSettings = value
        End Set
    End Property

    ''' <summary>
    ''' Set by GetReportPrinterName to the type whose printer was missing or invalid.
    ''' </summary>
    Public Property DocumentType() As PrinterType
        Get
            Return mPrinterType
        End Get
        Set(ByVal value As PrinterType)
            mPrinterType = value
        End Set
    End Property
#End Region

#Region " Private Methods "
    ''' <summary>
    ''' Binds the three printer combos and then applies each saved setting to the matching combo and
    ''' tray combo.
    ''' </summary>
    Private Sub LoadPrinterSettings()
        Dim installedPrinters As New ArrayList
        Dim checksPrinters As ArrayList
        Dim documentsPrinters As ArrayList
        Dim reportPrinters As ArrayList
        Dim printerSetting As PrinterSetting

        With installedPrinters
            ' Inserting [None] after the installed names puts it first, so index 0 always means no
            ' printer.
            .AddRange(PrinterInfo.InstalledPrinterNames)
            .Insert(0, DefaultNone)
        End With

        ' Checks and documents each get their own copy of the list. Combos bound to the same list
        ' share one currency manager, and selecting in one would then move the others. The report
        ' combo uses the original list because nothing else is bound to it.
        checksPrinters = New ArrayList
        documentsPrinters = New ArrayList
        reportPrinters = New ArrayList

        checksPrinters.AddRange(installedPrinters)
        documentsPrinters.AddRange(installedPrinters)
        reportPrinters.AddRange(installedPrinters)

        Me.cboChecks.DataSource = checksPrinters
        Me.cboDocuments.DataSource = documentsPrinters
        Me.cboReport.DataSource = installedPrinters

        ' Settings of any other type are ignored. If two settings share a type, the later one wins
        ' because it is applied last.
        For Each printerSetting In Me.mPrinterSettings
            If printerSetting.PrinterType = PrinterType.Checks Then
                Me.SetPrinterSelections(printerSetting, Me.cboChecks, Me.cboChecksSource)
            ElseIf printerSetting.PrinterType = PrinterType.Documents Then
                Me.SetPrinterSelections(printerSetting, Me.cboDocuments, Me.cboDocumentPaperSource)
            ElseIf printerSetting.PrinterType = PrinterType.Reports Then
                Me.SetPrinterSelections(printerSetting, Me.cboReport, Me.cboReportPaperSource)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Setting SelectedItem raises the combo's SelectedIndexChanged, which fills the trays and
    ''' picks tray 0. The calls after it then refill the trays and select the saved tray number, so
    ''' the saved tray overrides that default.
    ''' </summary>
    Private Sub SetPrinterSelections(ByVal printer As PrinterSetting, _
                                     ByVal printerCombo As ComboBox, _
                                     ByVal trayCombo As ComboBox)

        Try
            printerCombo.SelectedItem = printer.PrinterName
            ' Index 0 is [None], so the tray list is only loaded for a real printer.
            If printerCombo.SelectedIndex > 0 Then
                Dim pSource As System.Drawing.Printing.PrinterSettings.PaperSourceCollection = PrinterInfo.GetPrinterTrays(printer.PrinterName)
                Me.AddTrays(trayCombo, PrinterInfo.GetPrinterTrays(printerCombo.Text))
                ' A saved tray number beyond the printer's tray count falls back to the first tray
                ' inside SelectTray.
                Me.SelectTray(trayCombo, PrinterInfo.GetPrinterTrays(printerCombo.Text), printer.TrayNumber)

            End If

        Catch ex As System.Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Checks the pairs in a fixed order (checks, documents, reports): a chosen printer with an
    ''' empty tray is an error. It stops at the first failing pair, so at most one rule is reported.
    ''' The Return still runs Finally, which throws FormVerificationException when any rule exists.
    ''' Any other exception is also turned into a rule and thrown the same way.
    ''' </summary>
    Private Sub Verify()

        Dim objResources As New WIC.Common.ResourceManager

        Try
            If mBrokenRules Is Nothing Then mBrokenRules = New Rules
            mBrokenRules.Clear()
            Me.ClearHalo()

            If Me.cboChecks.Text <> DefaultNone And Me.cboChecksSource.Text = String.Empty Then
                ' Resource message 10041 has its "{Control Label}" placeholder replaced by the
                ' label text, and the rule is keyed by the tray combo's constant.
                mBrokenRules.Add(Rule.LevelTypeEnum.Error_, objResources.GetString(10041).Replace("{Control Label}", Me.lblChecks.Text), "", ChecksSource)
                Return
            End If

            If Me.cboDocuments.Text <> DefaultNone And Me.cboDocumentPaperSource.Text = String.Empty Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error_, objResources.GetString(10041).Replace("{Control Label}", Me.lblDocuments.Text), "", DocumentPaperSource)
                Return
            End If

            If Me.cboReport.Text <> DefaultNone And Me.cboReportPaperSource.Text = String.Empty Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error_, objResources.GetString(10041).Replace("{Control Label}", Me.lblReports.Text), "", ReportPaperSource)
                Return
            End If


        Catch ex As System.Exception
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error_, ex.Message, "", "")

        Finally
            objResources = Nothing
            If mBrokenRules.Count > 0 Then
                Throw (New DRALENIA.BPDS.FormVerificationException(mBrokenRules))
            Else
                mBrokenRules = Nothing
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Runs after Verify and checks only the requested type. A [None] printer adds a rule keyed by
    ''' the combo's Tag, which Load sets to the combo name; otherwise an empty tray adds the
    ''' resource 10041 message. As in Verify, Finally throws when any rule was added and resets
    ''' mBrokenRules when none was.
    ''' </summary>
    Private Sub VerifyBasedOnType(ByVal printerType As PrinterType)

        Dim objResources As New WIC.Common.ResourceManager

        Try
            If mBrokenRules Is Nothing Then mBrokenRules = New Rules
            mBrokenRules.Clear()
            Me.ClearHalo()

            Select Case printerType
                Case PrinterType.Checks
                    If Me.cboChecks.Text = DefaultNone Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error_, _
                                         "The requested action requires a " + Me.lblChecks.Text + " Printer selection other than [None].", _
                                         "", _
                                         CStr(Me.cboChecks.Tag))
                    ElseIf Me.cboChecksSource.Text = String.Empty Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error_, objResources.GetString(10041).Replace("{Control Label}", Me.lblChecks.Text), "", ChecksSource)
                    End If
                Case PrinterType.Documents
                    If Me.cboDocuments.Text = DefaultNone Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error_, _
                                         "The requested action requires a " + Me.lblDocuments.Text + " Printer selection other than [None].", _
                                         "", _
                                         CStr(Me.cboDocuments.Tag))
                    ElseIf Me.cboDocumentPaperSource.Text = String.Empty Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error_, objResources.GetString(10041).Replace("{Control Label}", Me.lblDocuments.Text), "", DocumentPaperSource)
                    End If
                Case PrinterType.Reports
                    If Me.cboReport.Text = DefaultNone Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error_, _
                                         "The requested action requires a " + Me.lblReports.Text + " Printer selection other than [None].", _
                                         "", _
                                         CStr(Me.cboReport.Tag))
                    ElseIf Me.cboReportPaperSource.Text = String.Empty Then
                        mBrokenRules.Add(Rule.LevelTypeEnum.Error_, objResources.GetString(10041).Replace("{Control Label}", Me.lblReports.Text), "", ReportPaperSource)
                    End If
            End Select

        Catch ex As System.Exception
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error_, ex.Message, "", "")

        Finally
            objResources = Nothing
            If mBrokenRules.Count > 0 Then
                Throw (New DRALENIA.BPDS.FormVerificationException(mBrokenRules))
            Else
                mBrokenRules = Nothing
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Only tray combos with no selection are changed. Called with False at load, it disables the
    ''' empty tray lists and leaves those filled from saved settings enabled.
    ''' </summary>
    Private Sub EnableControls(ByVal enable As Boolean)

        If Me.cboChecksSource.SelectedIndex = -1 Then cboChecksSource.Enabled = enable
        If Me.cboDocumentPaperSource.SelectedIndex = -1 Then cboDocumentPaperSource.Enabled = enable
        If Me.cboReportPaperSource.SelectedIndex = -1 Then cboReportPaperSource.Enabled = enable

    End Sub

    ''' <summary>
    ''' Joins the profile's first and last names with a single space, so "Ann" and "Lee" give "Ann
    ''' Lee".
    ''' </summary>
    Private Shared Function GetName(ByVal userId As String) As String
        Dim sb As New System.Text.StringBuilder
        Dim objUserProfile As New WIC.Security.UserProfile

        Try
            objUserProfile = WIC.ServiceAgents.Instance.SystemServicesAgent().GetUserProfile(userId)
            sb.Append(objUserProfile.FirstName)
            sb.Append(" ")
            sb.Append(objUserProfile.LastName)
            objUserProfile = Nothing

            Return sb.ToString

        Catch ex As System.Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Builds a path to a .chm file in the help folder one level above the application directory.
    ''' For example, ScreeningOffice mode gives BaseDirectory + "..\help\SO.chm", and any mode not
    ''' listed keeps "Clinic".
    ''' </summary>
    Private Function GetHelpNamespace() As String

        Dim strHelpFilename As String = "Clinic"

        Select Case WIC.Common.Utilities.ApplicationMode
            Case WIC.Common.Utilities.ApplicationModeType.Clinic
                strHelpFilename = "Clinic"
            Case WIC.Common.Utilities.ApplicationModeType.ScreeningOffice
                strHelpFilename = "SO"
            Case WIC.Common.Utilities.ApplicationModeType.CAS
                strHelpFilename = "CAS"

        End Select

        Return AppDomain.CurrentDomain.BaseDirectory + "..\help\" + strHelpFilename + ".chm"

    End Function

#End Region

#Region " Form Events "

    ''' <summary>
    ''' Sets up help, icon and caption, then loads the settings and disables the empty tray lists.
    ''' Any error is shown by HandleException, and Finally always restores the cursor.
    ''' </summary>
    Private Sub frmDefaultPrinters_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim objAuthenticationMgr As New WIC.Shared.Security.AuthenticationManager
        Dim strUserID As String

        Me.Cursor = Cursors.WaitCursor

        Try
            Dim args As String() = WIC.Common.HelpIntegration.GetMainModuleArguments

            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + WIC.Common.HelpIntegration.GetHelpPath(args)
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "5")

            If Not Me.Owner Is Nothing Then
                ' Cloning gives this form its own icon object rather than the owner's instance.
                Me.Icon = CType(CType(Me.Owner, System.Windows.Forms.Form).Icon.Clone, System.Drawing.Icon)
            Else
                Me.Icon = WIC.Common.ResourceManager.GetIcon(WIC.Common.HelpIntegration.GetMainModuleIcon(args), _
                                                WIC.Common.ResourceManager.IconDimension.Small)
            End If

            If Not args Is Nothing Then
                args = Nothing
                args = Nothing
            End If

            strUserID = objAuthenticationMgr.CurrentUser.UserId

            Me.Text = New System.Text.StringBuilder(WindowTitle).Append(objAuthenticationMgr.CurrentUser.FullName).ToString

            ' LoadPrinterSettings is also what binds the printer lists, so without settings the
            ' combos stay empty.
            If Not mPrinterSettings Is Nothing Then
                Me.LoadPrinterSettings()
            End If

            ' These tags become the rule keys used by VerifyBasedOnType.
            Me.cboChecks.Tag = cboChecks.Name
            Me.cboDocuments.Tag = cboDocuments.Name
            Me.cboReport.Tag = cboReport.Name

            ' Runs after loading, so only tray combos that received no selection are disabled.
            Me.EnableControls(False)

        Catch ex As System.Exception
            Me.HandleException(ex, Me.Text)

        Finally
            objAuthenticationMgr = Nothing
            Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Choosing a real printer refills and enables its tray list and defaults to the first tray.
    ''' Choosing [None] unbinds and disables the tray list, leaving its text empty for the verify
    ''' methods. This also fires while Load binds and restores selections.
    ''' </summary>
    Private Sub cboChecks_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboChecks.SelectedIndexChanged

        Try
            If cboChecks.Text <> DefaultNone Then
                cboChecksSource.Enabled = True
                AddTrays(Me.cboChecksSource, PrinterInfo.GetPrinterTrays(Me.cboChecks.Text))
                If Me.cboChecksSource.Items.Count > 0 Then Me.cboChecksSource.SelectedIndex = 0
            Else
                cboChecksSource.DataSource = Nothing
                cboChecksSource.Enabled = False

            End If

        Catch ex As System.Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Same tray handling as the checks combo, for the documents printer.
    ''' </summary>
    Private Sub cboDocuments_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDocuments.SelectedIndexChanged

        Try
            If cboDocuments.Text <> DefaultNone Then
                cboDocumentPaperSource.Enabled = True
                AddTrays(Me.cboDocumentPaperSource, PrinterInfo.GetPrinterTrays(Me.cboDocuments.Text))
                If Me.cboDocumentPaperSource.Items.Count > 0 Then Me.cboDocumentPaperSource.SelectedIndex = 0
            Else
                cboDocumentPaperSource.DataSource = Nothing
                cboDocumentPaperSource.Enabled = False
            End If

        Catch ex As System.Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Same tray handling as the checks combo, for the report printer.
    ''' </summary>
    Private Sub cboReport_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboReport.SelectedIndexChanged

        Try
            If cboReport.Text <> DefaultNone Then
                cboReportPaperSource.Enabled = True
                AddTrays(Me.cboReportPaperSource, PrinterInfo.GetPrinterTrays(Me.cboReport.Text))
                If Me.cboReportPaperSource.Items.Count > 0 Then Me.cboReportPaperSource.SelectedIndex = 0
            Else
                cboReportPaperSource.DataSource = Nothing
                cboReportPaperSource.Enabled = False
            End If

        Catch ex As System.Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Both verify calls throw before anything is saved, so a broken rule leaves mPrinterSettings
    ''' untouched and the dialog open after HandleException reports it. Only when both pass is each
    ''' type saved, or removed when set to [None].
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        Dim objPrinterSetting As New PrinterSetting

        Me.Cursor = Cursors.WaitCursor

        Try
            Me.Verify()
            Me.VerifyBasedOnType(Me.DocumentType)

            If cboChecks.Text <> DefaultNone Then
                Me.SavePrinterSettings(PrinterType.Checks, cboChecks, cboChecksSource)
            Else
                Me.mPrinterSettings.Remove(PrinterType.Checks)
            End If

            If cboDocuments.Text <> DefaultNone Then
                Me.SavePrinterSettings(PrinterType.Documents, cboDocuments, cboDocumentPaperSource)
            Else
                Me.mPrinterSettings.Remove(PrinterType.Documents)
            End If

            If cboReport.Text <> DefaultNone Then
                Me.SavePrinterSettings(PrinterType.Reports, Me.cboReport, Me.cboReportPaperSource)
            Else
                Me.mPrinterSettings.Remove(PrinterType.Reports)
            End If

            Me.DialogResult = DialogResult.OK
            Me.Close()


        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        Finally
            objPrinterSetting = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Stores the tray's index in the tray combo, not its Kind, as TrayNumber. For example,
    ''' choosing the second tray stores 1, and the Get* functions later use it to index the
    ''' printer's tray collection.
    ''' </summary>
    Private Sub SavePrinterSettings(ByVal printerType As PrinterType, _
                                    ByVal printerCombo As ComboBox, _
                                    ByVal trayCombo As ComboBox)

        Try
            Dim printer As New PrinterSetting

            printer.PrinterType = printerType
            printer.PrinterName = CType(printerCombo.SelectedItem, String)
            printer.TrayNumber = trayCombo.SelectedIndex
            Me.mPrinterSettings.Update(printer)

        Catch ex As System.Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Only btnOk writes to the settings, so cancelling leaves the collection as it was given.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

#Region " Public Methods "


    ''' <summary>
    ''' Loads the settings for the current thread's identity name. It shows the dialog when the
    ''' setting for the type is missing, is [None], or HasValidPrinter returns false, and on OK
    ''' saves the edited settings. The setting is read again afterwards, so a cancelled dialog
    ''' returns the earlier value, which may be Nothing.
    ''' </summary>
    Public Shared Function GetReportPrinterName(ByVal printerType As PrinterType) As PrinterSetting
        Dim objPrinterName As New PrinterSetting
        Dim objUserSetting As New UserSettings
        Dim objSettingsManager As New SettingsManager
        Dim bolShowDialog As Boolean = False

        Try
            objUserSetting = objSettingsManager.GetSettings(System.Threading.Thread.CurrentPrincipal.Identity.Name)

            'Get printer name
            objPrinterName = objUserSetting.DefaultSettings.GetPrinterSetting(printerType)

            If objPrinterName Is Nothing Then

                bolShowDialog = True

            ElseIf objPrinterName.PrinterName = DefaultNone Or Not objUserSetting.DefaultSettings.PrinterSettings.HasValidPrinter(printerType) Then

                bolShowDialog = True

            End If

            If bolShowDialog Then

                Using dlg As New frmDefaultPrinters()

                dlg.DocumentType = printerType
                ' The dialog edits this same collection, so assigning it back after OK mainly
                ' makes the save explicit.
                dlg.PrinterSettings = objUserSetting.DefaultSettings.PrinterSettings

                If dlg.ShowDialog = DialogResult.OK Then
                    objUserSetting.DefaultSettings.PrinterSettings = dlg.PrinterSettings
                    objSettingsManager.SaveSettings(objUserSetting)
                End If
                End Using

            End If

            ' Re-reading picks up whatever the dialog saved for this type.
            objPrinterName = objUserSetting.DefaultSettings.GetPrinterSetting(printerType)

        Catch ex As Exception
            Throw ex

        End Try

        Return objPrinterName

    End Function

    ''' <summary>
    ''' Returns the RawKind of the stored tray when its index is within the printer's tray count.
    ''' Otherwise it falls back to the first tray, returning its RawKind when the cheque tray
    ''' business rule returns "Y" and its Kind otherwise. For example, TrayNumber 3 on a printer
    ''' with 2 trays uses tray 0. It returns 0 when no printer setting exists.
    ''' </summary>
    Public Shared Function GetReportTrayKind(ByVal printerType As PrinterType) As Integer

        Dim objPrinter As PrinterSetting
        Dim objTrayCollection As System.Drawing.Printing.PrinterSettings.PaperSourceCollection
        Dim strR2DChequeNOTray As String

        objPrinter = GetReportPrinterName(printerType)

        If Not objPrinter Is Nothing Then

            objTrayCollection = PrinterInfo.GetPrinterTrays(objPrinter.PrinterName)

            strR2DChequeNOTray = WIC.LocalCache.BusinessRules.ChequePrinterNameTray()

            If strR2DChequeNOTray = "Y" Then

                If objTrayCollection.Count > objPrinter.TrayNumber Then
                    Return objTrayCollection.Item(objPrinter.TrayNumber).RawKind
                End If

                Return objTrayCollection.Item(0).RawKind

            Else
                If objTrayCollection.Count > objPrinter.TrayNumber Then
                    Return objTrayCollection.Item(objPrinter.TrayNumber).RawKind
                End If

                Return objTrayCollection.Item(0).Kind

            End If

        Else
            Return 0

        End If


    End Function
    ''' <summary>
    ''' Like GetReportTrayKind but always returns RawKind, including for the first-tray fallback.
    ''' </summary>
    Public Shared Function GetReportTrayRAWKind(ByVal printerType As PrinterType) As Integer

        Dim objPrinter As PrinterSetting
        Dim objTrayCollection As System.Drawing.Printing.PrinterSettings.PaperSourceCollection

        objPrinter = GetReportPrinterName(printerType)

        If Not objPrinter Is Nothing Then

            objTrayCollection = PrinterInfo.GetPrinterTrays(objPrinter.PrinterName)

            If objTrayCollection.Count > objPrinter.TrayNumber Then
                Return objTrayCollection.Item(objPrinter.TrayNumber).RawKind
            End If

            Return objTrayCollection.Item(0).RawKind

        Else
            Return 0

        End If

    End Function

    ''' <summary>
    ''' Returns the stored tray index only when the printer still has that many trays. For example,
    ''' TrayNumber 2 gives 2 with 3 trays and 0 with 2 trays, and a missing setting also gives 0.
    ''' </summary>
    Public Shared Function GetReportTrayNumber(ByVal printerType As PrinterType) As Integer

        Dim objPrinter As PrinterSetting
        Dim objTrayCollection As System.Drawing.Printing.PrinterSettings.PaperSourceCollection

        objPrinter = GetReportPrinterName(printerType)

        If Not objPrinter Is Nothing Then

            objTrayCollection = PrinterInfo.GetPrinterTrays(objPrinter.PrinterName)

            If objTrayCollection.Count > objPrinter.TrayNumber Then
                Return objPrinter.TrayNumber
            End If

            Return 0
        Else
            Return 0

        End If

    End Function

    ''' <summary>
    ''' Adds the PaperSource objects themselves to Items, with SourceName as the shown text. The
    ''' list is cleared first, so selecting printers repeatedly does not pile up trays.
    ''' </summary>
    Public Sub AddTrays(ByVal cb As ComboBox, ByVal Trays As System.Drawing.Printing.PrinterSettings.PaperSourceCollection)

        Dim t As System.Drawing.Printing.PaperSource

        cb.DisplayMember = "SourceName"
        cb.ValueMember = "Kind"
        cb.Enabled = True
        cb.Items.Clear()

        For Each t In Trays
            cb.Items.Add(t)
        Next

    End Sub

    ''' <summary>
    ''' For example, Tray 4 on a printer with 2 trays selects index 0. With no trays the current
    ''' selection is left unchanged.
    ''' </summary>
    Public Sub SelectTray(ByVal cb As ComboBox, ByVal Trays As System.Drawing.Printing.PrinterSettings.PaperSourceCollection, ByVal Tray As Integer)

        If Trays.Count > Tray Then
            cb.SelectedIndex = Tray

        ElseIf Trays.Count > 0 Then
            cb.SelectedIndex = 0

        End If

    End Sub

#End Region

End Class
