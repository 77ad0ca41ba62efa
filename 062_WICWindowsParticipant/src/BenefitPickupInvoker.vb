' Produces the benefit pickup report, its letters and optional address labels from one dialog.
' CreateDialog builds and lays out that dialog. OnCreateReport passes it to GetReportData, which
' reads the as-of date, agency and clinic choices, runs the stored procedure into a fresh typed
' dataset and returns it. DataSetToBusObj then maps the rows to pickup list items that drive the
' labels and letters. The tabular report and the spreadsheet both read the raw dataset kept in
' ReportData, so GetReportData must run before either output.
Imports WIC.Common
Imports WIC.Participant
Imports WIC.Reporting
Imports WIC.Shared.Security
Imports WIC.Shared.Settings
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting

''' <summary>
''' Report invoker whose base class supplies ReportData, ReportID, ReportName, ReportPath, UserName
''' and StateName, which the overrides below use.
''' </summary>
Public Class BenefitPickupInvoker
    Inherits ReportInvoker

#Region "Public Properties"

    ''' <summary>
    '''     Description for the report.
    ''' </summary>
    Private Const RPT_DESC As String =
                      "Lists participants due for benefit pickup."

    ''' <summary>
    '''     Report ID.
    ''' </summary>
    Private Const RPT_ID As String = "CLN006"

    ''' <summary>
    '''     Report Name.
    ''' </summary>
    Const RPT_NAME As String = "Benefit Pickup"

    ''' <summary>
    '''     Report Physical Path.
    ''' </summary>
    Const RPT_PATH As String = "..\Reports\CheckPickup.rpt"

    ''' <summary>
    ''' Stored procedure run by GetReportData; its result set is read into a dsBenefitPickup
    ''' dataset.
    ''' </summary>
    Const RPT_SPROC As String = "dbo.GetBenefitPickup"

    ''' <summary>
    ''' The same help topic is set both as the invoker's HelpKeyword and as the dialog's
    ''' HelpProvider.
    ''' </summary>
    Const RPT_HELP_TOPIC As String = _
        "Clinic\Generate_Check_Pickup_Report_Letters_SCREEN.htm"

    Const RPT_HELP_TOPIC_ID As String = ""

#End Region

    ''' <summary>
    ''' Instantiated through Activator on every GetReportData call, so each run fills a new, empty
    ''' dataset.
    ''' </summary>
    Private ReadOnly sprocDataSetType As Type = GetType(dsBenefitPickup)

#Region "Public Constructors"

    ''' <summary>
    '''     Constructor.
    ''' </summary>
    Public Sub New(ByVal frmCaller As System.Windows.Forms.Form)
        ' frmCaller must not be Nothing, because its Icon is read here before anything else runs.
        MyBase.New(WIC.Common.CrystalReportTypeEnum.Npara, frmCaller.Icon)
        Me.HelpTopicID = RPT_HELP_TOPIC_ID
        Me.HelpKeyword = RPT_HELP_TOPIC
        Me.ReportDescription = RPT_DESC
        Me.ReportID = RPT_ID
        Me.ReportName = RPT_NAME
        ' RPT_PATH is relative and starts with "..", so the report file is looked up one folder
        ' above the application base directory.
        Me.ReportPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, RPT_PATH)
        Me.CallingForm = frmCaller

    End Sub

#End Region

#Region "Private Properties"

    ''' <summary>
    ''' Holds the caller so that OnCreateReport can use its Text as the title of the
    ''' pause-after-labels message.
    ''' </summary>
    Private mCallingForm As System.Windows.Forms.Form
    Private Property CallingForm() As System.Windows.Forms.Form
        Get
            Return mCallingForm
        End Get
        Set(ByVal Value As System.Windows.Forms.Form)
            mCallingForm = Value
        End Set
    End Property

#End Region

#Region "Functions"

    ''' <summary>
    '''     Builds the <b>report dialog</b> and lays out its controls.
    ''' </summary>
    ''' <returns>The built dialog.</returns>
    Protected Overrides Function CreateDialog() As System.Windows.Forms.Form

        ' Controls are stacked from the top by adding each block's height to lngTop: clinics at 8,
        ' as-of group at 126, labels at 178, output type at 368 and destination at 428, which
        ' gives a dialog height of 598.
        Dim d As New frmReportDialogBenefitPickup
        d.ShowAvailableClinics = True
        d.Text = "Generate " & Me.ReportName & " Report/Letters"
        d.HelpProvider = RPT_HELP_TOPIC
        d.HelpNameSpace = "..\help\clinic.chm"
        ' The plain destination, date range and notice type controls are hidden; the destination
        ' control with a spreadsheet option is placed further down instead.
        d.CtlReportDestination.Visible = False
        d.grpDateRange.Visible = False
        d.CtlNoticeType1.Visible = False

        ' layout the form 
        Dim lngTop As Integer
        lngTop = 8
        d.CtlAvailableClinics.Location = New System.Drawing.Point(8, lngTop)
        d.CtlAvailableClinics.Width = 416
        lngTop = lngTop + 118
        d.grpAsOf.Location = New System.Drawing.Point(8, lngTop)
        lngTop = lngTop + 52
        ' The label control and its inner group, found by name, are both undocked so that their
        ' location and width can be set by hand.
        d.CtlAddressLabels.Dock = DockStyle.None
        d.CtlAddressLabels.Location = New System.Drawing.Point(4, lngTop)
        d.CtlAddressLabels.Controls("grpAddressLabels").Dock = DockStyle.None
        d.CtlAddressLabels.Controls("grpAddressLabels").Width = 416
        d.CtlAddressLabels.Width = 420
        lngTop = lngTop + 190
        d.grpOutputType5.Top = lngTop

        lngTop = lngTop + 60
        d.CtlReportDestinationWithExcel1.Location = New System.Drawing.Point(8, lngTop)
        d.CtlReportDestinationWithExcel1.Width = 416
        ' The two column widths of the destination control's layout panel are set to 40 and 60 so
        ' the longer radio text set below fits.
        d.CtlReportDestinationWithExcel1.TableLayoutPanel1.ColumnStyles(0).Width = 40.0F
        d.CtlReportDestinationWithExcel1.TableLayoutPanel1.ColumnStyles(1).Width = 60.0F
        d.CtlReportDestinationWithExcel1.rdoSaveasExcel.Width = 300
        d.CtlReportDestinationWithExcel1.rdoSaveasExcel.Text = "Save Raw Data as Spreadsheet"
        lngTop = lngTop + 170
        d.Height = lngTop

        ' The tab order follows the top-to-bottom order used in the layout above.
        d.CtlAvailableClinics.TabIndex = 0
        d.grpAsOf.TabIndex = 1
        d.CtlAddressLabels.TabIndex = 2
        d.grpOutputType5.TabIndex = 3
        d.CtlReportDestinationWithExcel1.TabIndex = 4

        Return d

    End Function

    ''' <summary>
    ''' Maps only the first table, one item per row in row order. A DBNull column leaves that
    ''' property at its default. Some columns change names: ClinicId becomes ServiceSiteId,
    ''' LeadMemberId becomes EldestHouseholdMemberId and LastCheckLDTU becomes
    ''' LastCheckLastDateToUsed. A column missing from the table makes the DataRow indexer throw.
    ''' </summary>
    Private Shared Function DataSetToBusObj(ByVal ds As DataSet) As CheckPickupListItems

        Dim vObj As Object
        Dim listItems As New CheckPickupListItems

        With ds.Tables(0)
            Dim clsItem As CheckPickupListItem
            For Each drRow As DataRow In .Rows
                clsItem = New CheckPickupListItem()
                With clsItem
                    vObj = drRow("AgencyId")
                    If vObj IsNot DBNull.Value Then
                        .AgencyId = CStr(vObj)
                    End If
                    vObj = drRow("AgencyName")
                    If vObj IsNot DBNull.Value Then
                        .AgencyName = CStr(vObj)
                    End If
                    vObj = drRow("ClinicId")
                    If vObj IsNot DBNull.Value Then
                        .ServiceSiteId = CStr(vObj)
                    End If
                    vObj = drRow("ClinicName")
                    If vObj IsNot DBNull.Value Then
                        .ServiceSiteName = CStr(vObj)
                    End If
                    vObj = drRow("ClinicAddress")
                    If vObj IsNot DBNull.Value Then
                        .ServiceSiteAddress = CStr(vObj)
                    End If
                    vObj = drRow("ClinicCity")
                    If vObj IsNot DBNull.Value Then
                        .ServiceSiteCity = CStr(vObj)
                    End If
                    vObj = drRow("ClinicState")
                    If vObj IsNot DBNull.Value Then
                        .ServiceSiteState = CStr(vObj)
                    End If
                    vObj = drRow("ClinicZip")
                    If vObj IsNot DBNull.Value Then
                        .ServiceSiteZip = CStr(vObj)
                    End If
                    vObj = drRow("ClinicPhone")
                    If vObj IsNot DBNull.Value Then
                        .ServiceSiteTelephone = CStr(vObj)
                    End If
                    vObj = drRow("HouseholdId")
                    If vObj IsNot DBNull.Value Then
                        .HouseholdId = CStr(vObj)
                    End If
                    vObj = drRow("HouseholdAddress")
                    If vObj IsNot DBNull.Value Then
                        .Address = CStr(vObj)
                    End If
                    vObj = drRow("HouseholdCity")
                    If vObj IsNot DBNull.Value Then
                        .City = CStr(vObj)
                    End If
                    vObj = drRow("HouseholdState")
                    If vObj IsNot DBNull.Value Then
                        .State = CStr(vObj)
                    End If
                    vObj = drRow("HouseholdZip")
                    If vObj IsNot DBNull.Value Then
                        .Zip = CStr(vObj)
                    End If
                    vObj = drRow("HouseholdPhone")
                    If vObj IsNot DBNull.Value Then
                        .TelephoneNo = CStr(vObj)
                    End If
                    vObj = drRow("StateWicId")
                    If vObj IsNot DBNull.Value Then
                        .StateWicId = CStr(vObj)
                    End If
                    vObj = drRow("LastName")
                    If vObj IsNot DBNull.Value Then
                        .LastName = CStr(vObj)
                    End If
                    vObj = drRow("FirstName")
                    If vObj IsNot DBNull.Value Then
                        .FirstName = CStr(vObj)
                    End If
                    vObj = drRow("MI")
                    If vObj IsNot DBNull.Value Then
                        .MiddleInitial = CStr(vObj)
                    End If
                    vObj = drRow("BirthDate")
                    If vObj IsNot DBNull.Value Then
                        ' Date columns go through CDate and CertificationId goes through CInt; all
                        ' other mapped columns are converted with CStr.
                        .DateOfBirth = CDate(vObj)
                    End If
                    vObj = drRow("WicCategoryCd")
                    If vObj IsNot DBNull.Value Then
                        .WicStatus = CStr(vObj)
                    End If

                    vObj = drRow("CertificationId")
                    If vObj IsNot DBNull.Value Then
                        .CertificationId = CInt(vObj)
                    End If
                    vObj = drRow("CertificationDueDate")
                    If vObj IsNot DBNull.Value Then
                        .CertificationDueDate = CDate(vObj)
                    End If
                    vObj = drRow("LastCheckLDTU")
                    If vObj IsNot DBNull.Value Then
                        .LastCheckLastDateToUsed = CDate(vObj)
                    End If

                    vObj = drRow("LeadMemberId")
                    If vObj IsNot DBNull.Value Then
                        .EldestHouseholdMemberId = CStr(vObj)
                    End If
                    vObj = drRow("LeadMemberLastName")
                    If vObj IsNot DBNull.Value Then
                        .LeadMemberLastName = CStr(vObj)
                    End If
                    vObj = drRow("LeadMemberFirstName")
                    If vObj IsNot DBNull.Value Then
                        .LeadMemberFirstName = CStr(vObj)
                    End If
                    vObj = drRow("LeadMemberMI")
                    If vObj IsNot DBNull.Value Then
                        .LeadMemberMiddleInitial = CStr(vObj)
                    End If
                    vObj = drRow("LeadMemberCertificationDueDate")
                    If vObj IsNot DBNull.Value Then
                        .LeadMemberCertificationDueDate = CDate(vObj)
                    End If
                    vObj = drRow("LeadMemberLastCheckLDTU")
                    If vObj IsNot DBNull.Value Then
                        .LeadMemberLastCheckLastDateToUse = CDate(vObj)
                    End If

                End With

                listItems.Add(clsItem)

            Next
        End With

        ' pad out nulls
        For Each oItem As CheckPickupListItem In listItems
            If oItem.MiddleInitial Is Nothing Then
                oItem.MiddleInitial = String.Empty
            End If
            If oItem.TelephoneNo Is Nothing Then
                oItem.TelephoneNo = String.Empty
            End If
            If oItem.ServiceSiteAddress Is Nothing Then
                oItem.ServiceSiteAddress = String.Empty
            End If
            If oItem.LeadMemberMiddleInitial Is Nothing Then
                oItem.LeadMemberMiddleInitial = String.Empty
            End If
            oItem.Zip = WIC.Common.Utilities.FormatZip(oItem.Zip)
            oItem.ServiceSiteZip = WIC.Common.Utilities.FormatZip(oItem.ServiceSiteZip)

        Next

        Return listItems

    End Function

    ''' <summary>
    '''     Builds the <b>dataset</b> of the sproc about to be executed.
    ''' </summary>
    ''' <returns>
    '''     the <b>dataset</b> of the report sproc.
    ''' </returns>
    Protected Overrides Function GetReportData _
            (ByVal ReportDialog As System.Windows.Forms.Form) _
            As System.Data.DataSet

        ' cast the form into a proper control
        Dim val As frmReportDialogBenefitPickup
        ' For any other dialog type the function exits and returns Nothing, which OnCreateReport
        ' reports as "No records found."
        If TypeOf ReportDialog Is frmReportDialogBenefitPickup Then
            val = CType(ReportDialog, frmReportDialogBenefitPickup)
        Else
            Exit Function
        End If

        ' create the typed dataset
        Dim ds As DataSet = Nothing
        Try
            ' The Catch block only rethrows, so any creation failure reaches the caller unchanged.
            ds = CType(Activator.CreateInstance(sprocDataSetType), DataSet)
        Catch
            Throw
        End Try

        ' build the parameter list 
        Try

            ' Each parameter is a string array with the parameter name first and its value last.
            ' The integer elements are turned into strings by the array initializer.
            Dim parameters As New List(Of String())()
            Dim sparam As String()

            ' builds and adds the reporting parameters 
            sparam = New String() { _
                "@reportDate", 31, String.Empty, val.AsOfDate.ToString("yyyy-MM-dd")}
            parameters.Add(sparam)
            sparam = New String() { _
                "@granteeId", 8, String.Empty, 0}
            parameters.Add(sparam)
            sparam = New String() { _
                "@agencyId", 22, "3", ApplicationManager.CurrentStaffMember.Location.AgencyId}
            parameters.Add(sparam)
            sparam = New String() { _
                "@clinicIdList", 22, "8000", _
                JustifyClinicList(val.SelectedClinicIds)}
            parameters.Add(sparam)

            ' fetch the report data
            ServiceAgents.Instance.SystemServicesAgent.GetSprocDataSet( _
                ds, RPT_SPROC, parameters.ToArray(), False)

        Catch
            Throw
        End Try

        ' A dataset with zero rows is still returned here. Only the letter path checks for an
        ' empty result later.
        Return ds

    End Function

    ''' <summary>
    ''' Trims each comma-separated id and left-pads it with spaces to exactly three characters;
    ''' longer ids keep only their last three. For example, "5, 12,345" traces to "  5", " 12" and
    ''' "345", which are joined with commas. Nothing or an empty string gives an empty result.
    ''' </summary>
    Private Shared Function JustifyClinicList(ByVal clinicIdList As String) As String

        If clinicIdList Is Nothing OrElse clinicIdList.Length = 0 Then
            Return String.Empty
        End If

        Dim result As New System.Text.StringBuilder
        For Each s As String In clinicIdList.Split(","c)
            result.Append("," & Microsoft.VisualBasic.Right("   " & s.Trim, 3))
        Next

        ' Every part is appended with a leading comma, so Substring(1) drops the comma in front of
        ' the first id.
        If result.Length > 0 Then
            Return result.ToString.Substring(1)
        Else
            Return String.Empty
        End If

    End Function

    ''' <summary>
    '''     Invoked when the user clicks <i>Create Report</i> button.
    ''' </summary>
    ''' <param name="ReportDialog">
    '''     Dialog with GUI controls for specifying additional
    '''     report parameters.
    ''' </param>
    Protected Overrides Sub OnCreateReport _
            (ByVal ReportDialog As System.Windows.Forms.Form)

        ' The order is: fetch data, map to items, print labels if requested, then send either
        ' letters or the tabular report.
        Try

            ' GetReportData retrieves the dataset used to populate the report
            ReportData = GetReportData(ReportDialog)

            ' ReportData is Nothing only when GetReportData rejected the dialog type, so an empty
            ' table gets past this check.
            If (ReportData Is Nothing) Then
                MsgBox("No records found.", MsgBoxStyle.Information, _
                       "Generate " & Me.ReportName & " Report/Letters")
                Exit Sub
            End If

            ' create the business object collection which encapsulates 
            ' the data results.
            Dim items As CheckPickupListItems = DataSetToBusObj(ReportData)

            ' cast the report dialog to our specific control type.
            Dim frmDialogueInput As frmReportDialogBenefitPickup
            ' This cast cannot fail here, because GetReportData already returned Nothing for any
            ' other dialog type.
            frmDialogueInput = CType(ReportDialog, frmReportDialogBenefitPickup)

            ' Delimited set of household ids already labelled. Searching for "|id|" matches whole
            ' ids only: after households 12 and 7 it reads "|12|7|", and a search for "|1|" finds
            ' nothing.
            Dim strHouseholdsProcessed As String = "|"

            Dim reportEngine As WIC.Windows.Reporting.ReportEngine
            Dim printSettings As WIC.Windows.Reporting.PrintSettings

            ' Labels go to the label printer before the letters or report. Each household gets one
            ' label, taken from its first item in row order.
            If frmDialogueInput.CtlAddressLabels.GenerateLabelsFirst Then

                ' we need to create business objects for the address labels
                ' we only need to do this once per household, no matter 
                ' how many participants have passed through the previous 
                ' criteria
                Dim objWaiting As New WaitingListActivationListItems()
                For Each objCheckPickup As CheckPickupListItem In items
                    If strHouseholdsProcessed.IndexOf("|" & objCheckPickup.HouseholdId & "|") = -1 Then
                        ' we haven't done this household yet, so ...
                        ' add the delimited HouseholdId to the processed list
                        strHouseholdsProcessed = strHouseholdsProcessed & objCheckPickup.HouseholdId & "|"

                        ' create a business object with address info
                        Dim objWaitInfo As New WaitingListActivationListItem()
                        With objWaitInfo
                            ' set the serviceSite information
                            .StateWicID = objCheckPickup.ServiceSiteID
                            ' set the mom information
                            .FirstName = objCheckPickup.LeadMemberFirstName
                            .MiddleInitial = objCheckPickup.LeadMemberMiddleInitial
                            .LastName = objCheckPickup.LeadMemberLastName

                            ' set the household address information
                            .HouseholdAddress = objCheckPickup.Address
                            .HouseholdCity = objCheckPickup.City
                            .HouseholdState = objCheckPickup.State
                            ' Only the first five characters of the formatted household zip are
                            ' printed on the label.
                            .HouseholdZip = objCheckPickup.Zip.Substring(0, 5)

                        End With
                        objWaiting.Add(objWaitInfo)


                    End If
                Next

                ' If label starting position does not contain default conditions
                ' then add blank information
                If CInt(frmDialogueInput.CtlAddressLabels.StartingLabelPosition) > 1 Then
                    Dim intCount As Integer
                    Dim strStateWicId As String = ""

                    If items.Count > 0 Then
                        ' The blank items carry the agency id of the first item, or an empty value
                        ' when there are no items.
                        strStateWicId = items.Item(0).AgencyID
                    End If

                    For intCount = 1 To CInt(frmDialogueInput.CtlAddressLabels.StartingLabelPosition) - 1
                        Dim objWaitInfo As New WaitingListActivationListItem()
                        With objWaitInfo
                            .StateWicID = strStateWicId
                            .HouseholdAddress = ""
                            .HouseholdCity = ""
                            .HouseholdState = ""
                            .HouseholdZip = ""
                            .LastName = ""
                            .MiddleInitial = ""
                            .FirstName = ""
                        End With
                        objWaiting.Insert(0, objWaitInfo)
                    Next
                End If

                printSettings = New WIC.Windows.Reporting.PrintSettings
                printSettings.PrinterName = frmDialogueInput.CtlAddressLabels.SelectedPrinter.Trim

                reportEngine = New ReportEngine()

                ' The label type is compared without regard to case against three known sheet
                ' types. Any other value prints no labels and continues silently.
                If frmDialogueInput.CtlAddressLabels.LabelType.ToUpper = UCase("Avery5160") Then
                    reportEngine.CreateReport(New WaitingListNoticeDocumentAddressLabelsReportDefinition(objWaiting, AddressLabelSettings.lteLabelTypeEnumType.Avery5160), printSettings)
                ElseIf frmDialogueInput.CtlAddressLabels.LabelType.ToUpper = UCase("Avery5163") Then
                    reportEngine.CreateReport(New WaitingListNoticeDocumentAddressLabelsReportDefinition(objWaiting, AddressLabelSettings.lteLabelTypeEnumType.Avery5163), printSettings)
                ElseIf frmDialogueInput.CtlAddressLabels.LabelType.ToUpper = UCase("Avery4013") Then
                    reportEngine.CreateReport(New WaitingListNoticeDocumentAddressLabelsReportDefinition(objWaiting, AddressLabelSettings.lteLabelTypeEnumType.Avery4013), printSettings)
                End If

                objWaiting = Nothing

                Dim objResource As New ResourceManager()

                ' The optional pause shows a resource message so the user can change the paper
                ' before the letters or report print.
                If frmDialogueInput.CtlAddressLabels.PauseAfterPrintingLabels Then
                    MsgBox(objResource.GetString(10518D), MsgBoxStyle.OkOnly, CallingForm.Text)
                End If
            End If

            ' The notice type defaults to the waiting-list value. Only radLetter5 switches to
            ' pickup letters; otherwise the tabular report or spreadsheet is produced.
            Dim clinicSelected As NoticeTypeEnumType = NoticeTypeEnumType.WaitingListNotice
            If frmDialogueInput.radLetter5.Checked Then
                clinicSelected = NoticeTypeEnumType.CheckPickupNotice
            End If

            If clinicSelected = NoticeTypeEnumType.CheckPickupNotice Then

                ' This empty check applies only to letters. The tabular output is still produced
                ' when there are no rows.
                If items.Count = 0 Then
                    MsgBox("No records found.", MsgBoxStyle.Information, _
                                   "Generate " & Me.ReportName & " Report/Letters")
                    Exit Sub
                End If

                ' send the report to the appropriate destination.
                If frmDialogueInput.ReportDestination = OutputDestination.Printer Then

                    ' Letters print one portrait, simplex copy on the laser printer. In this
                    ' branch a spreadsheet destination produces no output.
                    ReportManager.SendReportToPrinter(New CheckPickupLetterReportDefinition(items, clinicSelected), PrinterType.LaserPrinter, 1, PaperOrientation.Portrait, DuplexSetting.Simplex)

                ElseIf (frmDialogueInput.ReportDestination = OutputDestination.File) Then

                    ' Letters sent to a file are written in PDF format.
                    ReportManager.SendReportToFile(New CheckPickupLetterReportDefinition(items, clinicSelected), OutputFileFormat.PortableDocFormat, Nothing)

                ElseIf (frmDialogueInput.ReportDestination = OutputDestination.Viewer) Then

                    ReportManager.SendReportToViewer(New CheckPickupLetterReportDefinition(items, clinicSelected), PrinterType.LaserPrinter, 1, PaperOrientation.Portrait, False)

                End If

            Else

                ' Provide the Report Parameters
                Dim reportPeriod As String
                ' The escaped slashes force literal "/" characters, so the period reads MM/dd/yyyy
                ' whatever date separator the culture uses.
                reportPeriod = "As of " & frmDialogueInput.AsOfDate.ToString("MM\/dd\/yyyy")

                ' logical switch for determining output destination
                If frmDialogueInput.ReportDestination = OutputDestination.Excel Then

                    ' The spreadsheet receives the raw first table of ReportData, not the mapped
                    ' items, so zips and empty strings are left as the procedure returned them.
                    ExportToExcel.SaveAsExcel(ReportData.Tables(0), Me.ReportID, Me.UserName, Me.StateName, Me.ReportName, reportPeriod, "", Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape, "")

                Else ' Other output formats

                    ' These named parameters are passed along with ReportData and the report file
                    ' at ReportPath.
                    Dim reportParameters As New List(Of ReportParameter)
                    reportParameters.Add(New ReportParameter("RPTID", ReportID))
                    reportParameters.Add(New ReportParameter("parUser", UserName))
                    reportParameters.Add(New ReportParameter("parSystemName", StateName))
                    reportParameters.Add(New ReportParameter("parReportName", Me.ReportName & " Report"))
                    reportParameters.Add(New ReportParameter("RPTPERIOD", reportPeriod))

                    ' The tabular report is printed or viewed in landscape; a destination not
                    ' listed here produces nothing.
                    Select Case frmDialogueInput.ReportDestination
                        Case OutputDestination.File
                            ReportManager.SendReportToFile(Me.ReportData, reportParameters.ToArray, Me.ReportPath, OutputFileFormat.PortableDocFormat, "")
                        Case OutputDestination.Printer
                            ReportManager.SendReportToPrinter(Me.ReportData, reportParameters.ToArray, Me.ReportPath, PrinterType.LaserPrinter, 1, PaperOrientation.Landscape, DuplexSetting.Simplex)
                        Case OutputDestination.Viewer
                            ReportManager.SendReportToViewer(Me.ReportData, reportParameters.ToArray, Me.ReportPath, PrinterType.LaserPrinter, (Me.ReportName & " Report"), 1, PaperOrientation.Landscape, False)
                    End Select

                End If
            End If

        Catch
            ' Errors from any step are rethrown to the base class's caller with nothing shown to
            ' the user here.
            Throw
        End Try


    End Sub

#End Region

End Class
