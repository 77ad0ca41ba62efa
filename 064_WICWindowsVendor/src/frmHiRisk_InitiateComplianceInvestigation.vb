' Provides a Windows dialog for starting a compliance investigation on one vendor, or for viewing
' one already recorded. Each constructor builds one check box per high risk criterion except
' "TOT". The Load handler then either fills the form from the stored investigation (view only) or
' checks the criteria the service flags for the next fiscal year, builds the notes and sets the
' score. The Analysis button can replace the flagged list and notes from frmHiRisk_Analysis. OK
' saves the vendor event first and then the investigation and its detail rows, using the event's
' ID.
Imports System.Windows.Forms
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Rule
Imports vb = Microsoft.VisualBasic
Imports WIC.ServiceAgents
Imports System
Imports WIC.LocalCache
Imports WIC.Shared
Imports WIC.Shared.Security
Imports WIC.Security
Imports WIC.Vendor
Imports System.IO
Imports WIC.Common
Imports WIC.Windows.Common

Public Class frmHiRisk_InitiateComplianceInvestigation

    Dim mCriteria As HighRiskCriteria
    Dim mOrigDesc As String
    ''' <summary>
    ''' Criteria that have a check box, keyed by HighRiskCriteriaID; the "TOT" criterion is never
    ''' added.
    ''' </summary>
    Dim mCrits As New Dictionary(Of Integer, HighRiskCriteria)
    ''' <summary>
    ''' The same criteria keyed by Tip followed by ";", so every lookup must append ";" to the bare
    ''' tip.
    ''' </summary>
    Dim mCritsByTip As New Dictionary(Of String, HighRiskCriteria)
    ''' <summary>
    ''' Check boxes keyed by HighRiskCriteriaID; their order is the order in which OK and
    ''' VerifyFormEntries walk them.
    ''' </summary>
    Dim mCritCBs As New Dictionary(Of Integer, CheckBox)
    ''' <summary>
    ''' Tips flagged by the system rather than by the user; OK uses this list to mark detail rows
    ''' "S" instead of "C".
    ''' </summary>
    Dim mlstFail As New List(Of String)

    Dim mNotes As String = ""
    ''' <summary>
    ''' Date.MinValue in both dates means no analysis range has been given yet, which Load uses to
    ''' decide whether the range can still be edited.
    ''' </summary>
    Dim mStartDate As Date
    Dim mEndDate As Date
    Dim mInvestigationRecords As New dsVendorInvestigationRecords

    Private mFiscalYear As String
    Private mHRCriterias As New HighRiskCriterias
    ''' <summary>
    ''' Filled by LoadCriterias and keyed by the bare tip, without ";"; unlike mCritsByTip it can
    ''' hold "TOT".
    ''' </summary>
    Private mdicCriteriasByTip As New Dictionary(Of String, HighRiskCriteria)
    Private mdicCriteriasByID As New Dictionary(Of Integer, HighRiskCriteria)

    Public WriteOnly Property lstFail() As List(Of String)
        Set(ByVal value As List(Of String))
            ' Replaces the list reference instead of merging into it, so earlier flagged tips are
            ' dropped.
            mlstFail = value
        End Set
    End Property
    Public WriteOnly Property Notes() As String
        Set(ByVal Value As String)
            mNotes = Value
            Dim arrNotes() As String
            Dim lstNotes As New List(Of String)
            Dim strNote As String = ""
            ' CChar keeps only the first character of the CR LF pair, so the split is on CR and
            ' the LF left at the start of each later piece is removed by Trim.
            arrNotes = mNotes.Split(CChar(ControlChars.NewLine))
            Dim intfor2 As Integer
            For intfor2 = 0 To arrNotes.GetUpperBound(0)
                If arrNotes(intfor2).Trim.Length > 0 Then
                    lstNotes.Add(CStr(arrNotes(intfor2).Trim))
                End If
            Next
            mNotes = ""
            ' Lines are sorted and rejoined with CRLF after blank ones are dropped; for example
            ' "B. x" CRLF "A. y" CRLF becomes "A. y" CRLF "B. x" CRLF.
            lstNotes.Sort()
            For Each strNote In lstNotes
                mNotes += strNote & vbCrLf
            Next
        End Set
    End Property
    Public WriteOnly Property StartDate() As Date
        Set(ByVal Value As Date)
            mStartDate = Value
        End Set
    End Property
    Public WriteOnly Property EndDate() As Date
        Set(ByVal Value As Date)
            mEndDate = Value
        End Set
    End Property

#Region "Public Properties"
    Public Property FiscalYear() As String
        Get
            Return mFiscalYear
        End Get
        Set(ByVal value As String)
            mFiscalYear = value
        End Set
    End Property

#End Region
#Region "Constructor"
    Public Sub New(ByVal vendorID As String)
        Me.Cursor = Cursors.WaitCursor
        Try
            InitializeComponent()
            InitializeControls()
            mVendorInfo = New VendorInfo
            ' The service returns the vendor as XML, which is deserialized into the VendorInfo
            ' type before the labels are filled.
            Dim strVendorInfo As String = ServiceAgents.ServiceInstance.VendorServices().GetVendorInfo(vendorID)
            mVendorInfo = CType(WIC.Common.Utilities.FromXMLToObject(strVendorInfo, mVendorInfo.GetType), VendorInfo)
            lblVendorName.Text = mVendorInfo.Vendor.TradeName
            lblVendorID.Text = mVendorInfo.Vendor.VendorId

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Public Sub New(ByVal VendorInfo As VendorInfo)
        Me.Cursor = Cursors.WaitCursor
        Try
            InitializeComponent()
            InitializeControls()
            ' lblVendorID.Text is later passed to the service and stored on the new event, so it
            ' must hold the vendor's ID before Load runs.
            mVendorInfo = VendorInfo
            lblVendorName.Text = mVendorInfo.Vendor.TradeName
            lblVendorID.Text = mVendorInfo.Vendor.VendorId

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.Vendor)

            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "22400")
            Dim decTotalScore As Decimal = 0
            Dim strFY As String = BusinessRules.GetFederalFiscalYear(Date.Now)
            ' strFY is one more than the federal fiscal year containing today; if that year is N,
            ' strFY is N+1 and is the year whose flags the service is asked for.
            strFY = (Convert.ToInt32(strFY) + 1).ToString

            ' The default range starts on the first day of the fiscal start month in calendar year
            ' N and ends one day before the same day a year later.
            Dim startDate As Date = New Date(Convert.ToInt32(strFY) - 1, BusinessRules.GetFederalFiscalYearStartMonth, 1)
            Dim endDate As Date = startDate.AddYears(1).AddDays(-1)
            ' Must run before the create branch, which reads AutoAssign, Operator and Value from
            ' mdicCriteriasByTip.
            LoadCriterias()


            If IsViewOnly Then
                If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadOnly, FeatureTypeEnum.VendorInitiateComplianceInvestigation) Then
                    RaiseBusinessException(LevelTypeEnum.Stop, String.Format(ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.PermissionDeniedString), "view", "Compliance Investigation"), "", "")
                End If

                ' The stored investigation is looked up by the event's OccurenceID, so mOccurence
                ' must be set before a view only form is loaded.
                Dim strInvestigationRecords As String = (ServiceAgents.ServiceInstance.VendorServices.GetVendorInvestigation(mOccurence.OccurenceID))
                Dim translator As New DataSetTranslator
                translator.CheckForException(strInvestigationRecords)
                Dim strReader As New IO.StringReader(strInvestigationRecords)
                ' The DiffGram keeps row states, so rows read here come in as unchanged rather
                ' than added.
                CType(mInvestigationRecords, System.Data.DataSet).ReadXml(strReader, XmlReadMode.DiffGram)
                translator = Nothing
                strReader.Dispose()

                If mInvestigationRecords.VendorInvestigation.Rows.Count = 0 Then
                    'Shouldn't happen.
                    Throw New Exception("The specified Vendor Investigation was not found.")
                End If
                If Not mInvestigationRecords.VendorInvestigation(0).IsDateInitiatedNull Then
                    uccInitiatedDate.Value = mInvestigationRecords.VendorInvestigation(0).DateInitiated
                End If
                If Not mInvestigationRecords.VendorInvestigation(0).IsHighRiskScoreNull Then
                    decTotalScore = mInvestigationRecords.VendorInvestigation(0).HighRiskScore
                End If
                If Not mInvestigationRecords.VendorInvestigation(0).IsAnalysisStartNull Then
                    mStartDate = mInvestigationRecords.VendorInvestigation(0).AnalysisStart
                End If
                If Not mInvestigationRecords.VendorInvestigation(0).IsAnalysisEndNull Then
                    mEndDate = mInvestigationRecords.VendorInvestigation(0).AnalysisEnd
                End If
                If Not mInvestigationRecords.VendorInvestigation(0).IsDescriptionNull Then
                    ' Stored descriptions use bare LF line breaks, which are turned into CRLF for
                    ' the text box.
                    mNotes = mInvestigationRecords.VendorInvestigation(0).Description.Replace(vb.Chr(10), vbCrLf)
                End If

                If mInvestigationRecords.VendorInvestigationDetails.Rows.Count > 0 Then
                    For Each hdRow As dsVendorInvestigationRecords.VendorInvestigationDetailsRow In mInvestigationRecords.VendorInvestigationDetails
                        ' Item throws when a stored criterion ID has no check box, such as "TOT";
                        ' that ends up in the Catch below, which disables the form.
                        Dim c As CheckBox = mCritCBs.Item(hdRow.HighRiskCriteriaID)
                        c.Checked = True
                    Next
                End If
                uccInitiatedDate.Enabled = False
                uccStartDate.Enabled = False
                uccEndDate.Enabled = False
                btnAnalysis.Enabled = False
                For Each ctl As Control In pnlCrits.Controls
                    If ctl.GetType Is GetType(CheckBox) Then ctl.Enabled = False
                Next
                txtNotes.Enabled = False
                btnCancel.Text = "Close"
                btnOK.Enabled = False
            Else
                If Not ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, FeatureTypeEnum.VendorInitiateComplianceInvestigation) Then
                    RaiseBusinessException(LevelTypeEnum.Stop, String.Format(ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.PermissionDeniedString), "add", "Compliance Investigation"), "", "")
                End If

                'Check every criteria in the High Risk Indicators list for HIGH RISK for latest fiscal year.
                Dim dsHighRisk As DataSet = Instance.VendorServicesAgent().GetTipVendorInvestigation(lblVendorID.Text, strFY)
                Dim strNotes As String = ""

                If Not dsHighRisk Is Nothing Then
                    If dsHighRisk.Tables.Count > 0 Then
                        Dim drFind As DataRow = Nothing
                        Dim tip As String = ""
                        Dim intFor1 As Integer
                        For intFor1 = 0 To CInt(dsHighRisk.Tables(0).Rows.Count - 1)
                            tip = dsHighRisk.Tables(0).Rows(intFor1)("Tip").ToString

                            'Assign checkbox to item.
                            Dim chk As CheckBox = mCritCBs.Item(mCritsByTip.Item(tip & ";").HighRiskCriteriaID)
                            chk.Checked = True
                            chk.Enabled = False

                            'Add up the total value.
                            decTotalScore += mCritsByTip.Item(tip & ";").Factor
                            mlstFail.Add(tip)

                            Dim objHRCriteria As HighRiskCriteria = mdicCriteriasByTip.Item(tip)
                            ' Only AutoAssign criteria add a note, and only when the row's Value
                            ' is neither null nor -1.
                            If mdicCriteriasByTip.Item(tip).AutoAssign = True Then
                                If Not IsDBNull(dsHighRisk.Tables(0).Rows(intFor1)("Value")) AndAlso Convert.ToDecimal(dsHighRisk.Tables(0).Rows(intFor1)("Value")) <> -1D Then
                                    Dim decValue As Decimal = Convert.ToDecimal(dsHighRisk.Tables(0).Rows(intFor1)("Value"))
                                    Dim blnIsHRValue As Boolean = False

                                    ' The value is compared with the criterion's threshold using
                                    ' its Operator; any operator other than the four listed
                                    ' throws, and the whole Load fails.
                                    Select Case objHRCriteria.Operator
                                        Case ">"
                                            blnIsHRValue = (decValue > objHRCriteria.Value)
                                        Case "<"
                                            blnIsHRValue = (decValue < objHRCriteria.Value)
                                        Case ">="
                                            blnIsHRValue = (decValue >= objHRCriteria.Value)
                                        Case "<="
                                            blnIsHRValue = decValue <= objHRCriteria.Value
                                        Case Else
                                            Throw New Exception("Invalid Operator: " + objHRCriteria.Operator)
                                    End Select

                                    If blnIsHRValue = True Then
                                        ' The note is Tip, ". " and Description2 with "<val>"
                                        ' replaced by the formatted value; for Tip "A",
                                        ' Description2 "Value <val> too high", value 12.5 and
                                        ' format "0.00", the note reads "A. Value 12.50 too high".
                                        Dim strHRValue_temp As String = objHRCriteria.Tip & ". " & objHRCriteria.Description2
                                        Dim strHRValue As String = vb.Format(decValue, objHRCriteria.ValueFormat)
                                        strNotes += strHRValue_temp.Replace("<val>", strHRValue) & vbCrLf

                                    End If
                                End If
                            End If
                        Next
                    End If
                End If

                ' Built notes are used only when Notes was not set before Load, and they go
                ' through the Notes setter so they get sorted.
                If mNotes = "" Then
                    Me.Notes = strNotes
                End If

                'Check also if the total value criteria is HIGH RISK.
                Dim strCritTOT As String = ""
                ' Tips given through lstFail before Load may not have been checked yet; their
                ' factor is added here once, and boxes already checked above are not counted
                ' again.
                For Each strCritTOT In mlstFail
                    Dim c As CheckBox = mCritCBs.Item(mCritsByTip.Item(strCritTOT & ";").HighRiskCriteriaID)
                    If c.Checked = False Then
                        'Not added yet.
                        decTotalScore += mCritsByTip.Item(strCritTOT & ";").Factor
                    End If
                    c.Checked = True

                Next
                ' With no range given, the analysis controls stay open and default to the fiscal
                ' year range; once a range exists it is locked.
                If (mStartDate = Date.MinValue) And (mEndDate = Date.MinValue) Then
                    grpHighRisk.Enabled = True
                    uccStartDate.Enabled = True
                    uccEndDate.Enabled = True
                    btnAnalysis.Enabled = True
                    mStartDate = startDate
                    mEndDate = endDate
                Else
                    uccStartDate.Enabled = False
                    uccEndDate.Enabled = False
                    btnAnalysis.Enabled = False
                End If

            End If
            ' The score is shown with four decimals, for example 2.5 as "2.5000", and OK later
            ' stores this text as HighRiskScore.
            lblHighRiskScore.Text = decTotalScore.ToString("f4")
            txtNotes.Text = mNotes
            uccStartDate.Value = mStartDate
            uccEndDate.Value = mEndDate

            ' The verify methods name the offending control by its Tag, so the tags are set once
            ' the form is ready and before OK or Analysis can be clicked.
            TagControls()

        Catch ex As Exception
            Dim ctl As Control
            ' On a load failure only the top level controls are disabled and Cancel is enabled
            ' again, so the user can still close the dialog.
            For Each ctl In Me.Controls
                ctl.Enabled = False
            Next
            btnCancel.Enabled = True
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Try

                'Verify that at least one fail has been selected.
                If Not VerifyFormEntries() Then
                    Exit Sub
                End If

                ' A new event is created only once, so a retry after a failed investigation save
                ' reuses the event already saved.
                If mOccurence Is Nothing Then
                    mOccurence = New VendorEvent
                    With mOccurence
                        .Type = Vendor.OccurenceTypeEnum.VendorComplianceInvestigation
                        .VendorId = lblVendorID.Text
                        .StartDate = uccInitiatedDate.Value
                    End With
                End If

                mOccurence.ActionDate = Now

                If mOccurence.Description = "" Then
                    mOccurence.Description = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.OccurenceTypeCode, Vendor.OccurenceTypeEnum.VendorComplianceInvestigation, False)
                End If

                ' Saving the event first gives the OccurenceID that becomes the investigation's ID
                ' and its detail rows' ID.
                mOccurence = Instance.VendorServicesAgent().SaveOccurence(mOccurence)

                Dim investigationRow As dsVendorInvestigationRecords.VendorInvestigationRow = mInvestigationRecords.VendorInvestigation.NewVendorInvestigationRow
                investigationRow.VendorInvestigationID = mOccurence.OccurenceID
                investigationRow.VendorID = mVendorInfo.Vendor.VendorId
                If IsDBNull(uccInitiatedDate.Value) Then
                    investigationRow.SetDateInitiatedNull()
                Else
                    investigationRow.DateInitiated = uccInitiatedDate.Value
                End If
                If IsDBNull(uccStartDate.Value) Then
                    investigationRow.SetAnalysisStartNull()
                Else
                    investigationRow.AnalysisStart = uccStartDate.Value
                End If
                If IsDBNull(uccEndDate.Value) Then
                    investigationRow.SetAnalysisEndNull()
                Else
                    investigationRow.AnalysisEnd = uccEndDate.Value
                End If
                investigationRow.Description = txtNotes.Text
                ' The four decimal label text is assigned to the score column and converted
                ' implicitly.
                investigationRow.HighRiskScore = lblHighRiskScore.Text
                mInvestigationRecords.VendorInvestigation.Rows.Add(investigationRow)

                For intCtr As Integer = 0 To mCritCBs.Count - 1
                    Dim c As CheckBox = mCritCBs.ElementAt(intCtr).Value
                    If c.Checked Then
                        Dim detailsRow As dsVendorInvestigationRecords.VendorInvestigationDetailsRow = mInvestigationRecords.VendorInvestigationDetails.NewVendorInvestigationDetailsRow
                        detailsRow.VendorInvestigationID = mOccurence.OccurenceID
                        ' Tags look like "12;", so the last character is cut off to get ID 12; the
                        ' criterion's tip then decides whether the system ("S") or the user ("C")
                        ' assigned it.
                        If mlstFail.Contains(mCrits.Item(CInt(vb.Left(CStr(c.Tag), CStr(c.Tag).Length - 1))).Tip) Then
                            detailsRow.WasAssignedBy = "S"
                        Else
                            detailsRow.WasAssignedBy = "C"
                        End If

                        detailsRow.HighRiskCriteriaID = CInt(vb.Left(CStr(c.Tag), CStr(c.Tag).Length - 1))
                        mInvestigationRecords.VendorInvestigationDetails.Rows.Add(detailsRow)
                    End If
                Next

                Dim translator As New DataSetTranslator
                Dim strWriter As New IO.StringWriter
                ' Only the rows added here are in an added state, so the DiffGram sends them as
                ' inserts.
                CType(mInvestigationRecords, System.Data.DataSet).WriteXml(strWriter, XmlWriteMode.DiffGram)

                translator.CheckForException(ServiceAgents.ServiceInstance.VendorServices().SaveVendorInvestigation(strWriter.ToString))
                strWriter.Dispose()
                Me.DialogResult = DialogResult.OK
                Me.Close()

            Catch ex As Exception
                ' RejectChanges removes the rows added in this attempt, so clicking OK again does
                ' not send them twice.
                mInvestigationRecords.RejectChanges()
                HandleException(ex, Me.Text)
            End Try

        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnAnalysis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnalysis.Click
        Try
            ' Throws FormVerificationException on a bad date, which the Catch passes to
            ' HandleException before anything else is asked.
            VerifyAnalysisDates()
            If MsgBox("New High Risk Indicators may be added as a result of this analysis." & vb.Chr(13) & vb.Chr(10) & _
                    "Do you want to continue?", _
                    vb.MsgBoxStyle.YesNo Or vb.MsgBoxStyle.Question Or vb.MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.No Then
                Exit Sub
            End If
            Dim frmA As New frmHiRisk_Analysis
            frmA.FromInvestigation = True
            frmA.VendorID = mVendorInfo.Vendor.VendorId
            With frmA
                ' A blank date control is sent to the analysis form as today.
                If IsDate(uccStartDate.Value) Then
                    .StartDate = uccStartDate.Value
                Else
                    .StartDate = Today
                End If
                If IsDate(uccEndDate.Value) Then
                    .EndDate = uccEndDate.Value
                Else
                    .EndDate = Today
                End If
            End With
            If frmA.ShowDialog <> DialogResult.OK Then
                frmA.Dispose()
                Exit Sub
            Else
                ' Both the flagged list and the notes are replaced by the analysis result, and the
                ' notes are sorted by the Notes setter.
                Me.lstFail = frmA.GetList
                Me.Notes = frmA.GetNotes
                frmA.Dispose()
            End If
            Me.Mode = FormModeTypeEnum.Edit

            ' The score is rebuilt from zero using only the tips in the returned list.
            Dim decTotalScore As Decimal = 0
            Dim strCritTOT As String = ""
            For Each strCritTOT In mlstFail
                Dim c As CheckBox = mCritCBs.Item(mCritsByTip.Item(strCritTOT & ";").HighRiskCriteriaID)
                c.Checked = True
                decTotalScore += mCritsByTip.Item(strCritTOT & ";").Factor
            Next
            lblHighRiskScore.Text = decTotalScore.ToString("f4")
            txtNotes.Text = mNotes
            ' After one analysis the range and the button are locked, so analysis runs at most
            ' once per open form.
            uccStartDate.Enabled = False
            uccEndDate.Enabled = False
            btnAnalysis.Enabled = False

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub InitializeControls()
        ' Called from each constructor right after InitializeComponent, so pnlCrits already has
        ' its designer width when the layout is worked out.
        Dim criterias As HighRiskCriterias = Instance.VendorServicesAgent().GetHighRiskCriterias
        Dim cb As CheckBox
        Dim hrc As HighRiskCriteria
        mCrits.Clear()
        mCritCBs.Clear()
        ' Rows per column are ceiling((count + 1) / 3); with 14 criteria that is 5, so boxes fill
        ' three columns top to bottom. The count still includes "TOT" even though it gets no box.
        Dim intNumPerPanel As Integer = CInt(Math.Ceiling((criterias.Count + 1) / 3))
        ' Each column is a third of the panel wide and each box is 22 pixels narrower than its
        ' column, leaving a gap between columns.
        Dim intCBWidth As Integer = CInt((pnlCrits.Width / 3) - 22)
        Dim intCBHeight As Integer = 28
        Dim col As Integer = 0
        Dim row As Integer = 0
        For Each hrc In criterias
            If hrc.Tip = "TOT" Then
            Else

                mCrits.Add(hrc.HighRiskCriteriaID, hrc)
                mCritsByTip.Add(hrc.Tip & ";", hrc)
                cb = New CheckBox()
                cb.Width = intCBWidth
                cb.Height = intCBHeight
                cb.Tag = hrc.HighRiskCriteriaID & ";"
                cb.Text = hrc.Tip & ". " & hrc.Name
                ' Boxes are 28 pixels high with 4 pixel spacing, so row r sits at 4 + 32 * r.
                cb.Top = 4 + (row * (cb.Height + 4))
                cb.Left = CInt(4 + ((pnlCrits.Width / 3) * col))
                pnlCrits.Controls.Add(cb)
                ' Only criteria that get a box move the row counter, so skipping "TOT" leaves no
                ' gap.
                row += 1
                If row = intNumPerPanel Then
                    row = 0
                    col += 1
                End If
                mCritCBs.Add(hrc.HighRiskCriteriaID, cb)
            End If
        Next
        ' Gives the initiated date a default of today for new investigations; view only Load
        ' overwrites it when a stored date exists.
        uccInitiatedDate.Value = Today
    End Sub

    Private Function VerifyFormEntries() As Boolean
        Dim objRules As New Rules
        Dim intCount As Integer = 0
        'Verify that at least one fail has been selected.
        For intCtr As Integer = 0 To mCritCBs.Count - 1
            Dim c As CheckBox = mCritCBs.ElementAt(intCtr).Value
            If c.Checked Then intCount += 1
        Next
        If intCount = 0 Then
            MessageBox.Show("Please check at least one High Risk Indicator to log the Initiate Compliance Investigation event.", Me.Text, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Return False
        End If

        If Not IsDate(uccInitiatedDate.Value) Then
            ' All date problems are gathered into one Rules list and thrown together, so the user
            ' sees every error at once.
            objRules.Add(LevelTypeEnum.Error, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.DateValueString).Replace("{Control Label}", lblInitiatedDate.Text), "", uccInitiatedDate.Tag)
        ElseIf uccInitiatedDate.Value > Today Then
            objRules.Add(LevelTypeEnum.Error, "The " & lblInitiatedDate.Text & " must be less than or equal to today's date.", "", uccInitiatedDate.Tag)
        End If

        If objRules.Count > 0 Then Throw New FormVerificationException(objRules)
        ' ClearHalo runs only when no rule was added, since a throw skips it.
        ClearHalo()
        Return True
    End Function
    Private Sub VerifyAnalysisDates()
        Dim objRules As New Rules
        If Not IsDate(uccInitiatedDate.Value) Then
            objRules.Add(LevelTypeEnum.Error, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.DateValueString).Replace("{Control Label}", lblInitiatedDate.Text), "", uccInitiatedDate.Tag)
        ElseIf uccInitiatedDate.Value > Today Then
            objRules.Add(LevelTypeEnum.Error, "The " & lblInitiatedDate.Text & " must be less than or equal to today's date.", "", uccInitiatedDate.Tag)
        End If

        ' The range dates are checked only while their controls are enabled; locked ranges come
        ' from stored or fixed values.
        If uccStartDate.Enabled And Not IsDate(uccStartDate.Value) Then
            objRules.Add(LevelTypeEnum.Error, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.DateValueString).Replace("{Control Label}", lblFrom.Text & " date"), "", uccStartDate.Tag)
        End If
        If uccEndDate.Enabled And Not IsDate(uccEndDate.Value) Then
            objRules.Add(LevelTypeEnum.Error, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.DateValueString).Replace("{Control Label}", lblTo.Text & " date"), "", uccEndDate.Tag)
        End If

        ' Order and future checks run only when both ends are enabled and valid, and the future
        ' checks only when start is not after end.
        If uccStartDate.Enabled And uccEndDate.Enabled AndAlso _
               IsDate(uccStartDate.Value) AndAlso _
               IsDate(uccEndDate.Value) Then

            If uccStartDate.Value > uccEndDate.Value Then
                objRules.Add(LevelTypeEnum.Error, "The " & lblTo.Text & " date must be greater than or equal to the " & lblFrom.Text & " date.", "", uccEndDate.Tag)
            Else
                If uccStartDate.Value > Today Then
                    objRules.Add(LevelTypeEnum.Error, String.Format(ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.DatePassString), lblFrom.Text), "", uccStartDate.Tag)
                End If
                If uccEndDate.Value > Today Then
                    objRules.Add(LevelTypeEnum.Error, String.Format(ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.DatePassString), lblTo.Text), "", uccEndDate.Tag)
                End If
            End If
        End If

        If objRules.Count > 0 Then Throw New FormVerificationException(objRules)
        ClearHalo()
    End Sub

    ''' <summary>
    ''' Each Tag holds its control's Name, which the Rules entries in the verify methods use to
    ''' point at the control in error.
    ''' </summary>
    Private Sub TagControls()
        uccStartDate.Tag = uccStartDate.Name
        uccEndDate.Tag = uccEndDate.Name
        uccInitiatedDate.Tag = uccInitiatedDate.Name
    End Sub

    ''' <summary>
    ''' Load all High Risk Criteria from DB.
    ''' </summary>
    Private Sub LoadCriterias()
        ' Clearing both dictionaries first means a second call reloads them instead of adding to
        ' the old entries.
        mdicCriteriasByTip.Clear()
        mdicCriteriasByID.Clear()

        mHRCriterias = Instance.VendorServicesAgent().GetHighRiskCriterias

        Dim objHRCriteria As HighRiskCriteria = Nothing
        For Each objHRCriteria In mHRCriterias
            ' If several criteria share a tip or an ID, only the first one kept here is used for
            ' the AutoAssign and operator lookups in Load.
            If Not mdicCriteriasByTip.ContainsKey(objHRCriteria.Tip) Then
                mdicCriteriasByTip.Add(objHRCriteria.Tip, objHRCriteria)
            End If
            If Not mdicCriteriasByID.ContainsKey(objHRCriteria.HighRiskCriteriaID) Then
                mdicCriteriasByID.Add(objHRCriteria.HighRiskCriteriaID, objHRCriteria)
            End If
        Next

    End Sub
End Class
