' Runs a four-step report wizard in one panel: report selection, filter, column selection and
' destination. Each step is a user control that Load registers in order with a WizardManager. One
' ReportUtils object holds the report state. UpdatePanel hands it to each control as the control
' is shown, and the Next and Back handlers take it back from the filter and column controls when
' the user leaves them. Picking a saved report loads its XML definition from a folder for its
' report type beside the executing assembly. ReportType must be set before the form loads.
Imports WIC.Shared
Imports System.Text
Imports System.Xml
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.Security
Imports WIC.LocalCache
Imports WIC.Utilities
Imports WIC.Windows.Vendor
Imports Wic.ServiceAgents

Partial Public Class frmReportGenerator

    ''' <summary>
    ''' Controls exist only after InitializeComponent runs, so setup that touches them is done in
    ''' Load.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Data Members "

    ''' <summary>
    ''' Holds the step controls in wizard order; its FirstItemReached and LastItemReached events
    ''' drive the button states handled below.
    ''' </summary>
    Private WithEvents WizManager As New WizardManager
    Private mResourceManager As New ResourceManager
    Private mSessionSettings As New SessionSettings
    ''' <summary>
    ''' Shared report state. The Next and Back handlers replace this reference with the filter or
    ''' column control's ReportUtils when leaving those steps.
    ''' </summary>
    Private mReportUtils As New ReportUtils
    ''' <summary>
    ''' Copied from the selection control on Next. When a new report is chosen and this flag is set,
    ''' the previous report's state is wiped.
    ''' </summary>
    Private mIsChanged As Boolean
    ''' <summary>
    ''' Set to FinishCaption when the last step is reached and to NextCaption on Back. Next does not
    ''' advance while it equals FinishCaption.
    ''' </summary>
    Private mStatus As String
    Private mReportType As String
    Private Const FormTitle As String = "Report Generator [New]"
    ''' <summary>
    ''' Only the opening bracket; the Next handler appends the definition file name and a closing
    ''' bracket, so a report named Sales gives "Report Generator [Sales.xml]".
    ''' </summary>
    Private Const FormTitleWithQuery As String = "Report Generator ["
    Private Const FinishCaption As String = "Finish"
    ''' <summary>
    ''' These are compared with UserControl.Name to tell which step is current, so they must match
    ''' the Name each control carries.
    ''' </summary>
    Private Const ControlFilter As String = "ctlReportFilter"
    Private Const ControlReportColumnSelect As String = "ctlReportColumnSelect"
    Private Const ControlReportDestination As String = "ctlReportDestination"
    Private Const ControlReportSelect As String = "ctlReportSelect"
    ''' <summary>
    ''' File name the selection step reports for a new, unsaved report; any other value is treated
    ''' as an existing definition file.
    ''' </summary>
    Private Const NewItem As String = "[New]"
    Private mReportDefinitionFileName As String
    Private Const ReportGeneratorPath As String = "\ReportGenerator\"

    ''' <summary>
    ''' Caption and key pairs: GetFolderName maps a report-type key to the caption that names its
    ''' subfolder under ReportGeneratorPath.
    ''' </summary>
    Private Const VendorCaption As String = "Vendor"
    Private Const VendorKey As String = "VENDORID"
    Private Const FiscalCaption As String = "Fiscal"
    Private Const FiscalKey As String = "FUNDID"
    Private Const RebateCaption As String = "Rebate"
    Private Const RebateKey As String = "SUPPLIERID"


    Private Const JournalCaption As String = "Journal"
    Private Const JournalKey As String = "JRNLID"
    Private Const ParticipantCaption As String = "Participant"
    Private Const ParticipantKey As String = "STATEWICID"
    Private Const HouseholdCaption As String = "Household"
    Private Const HouseholdKey As String = "HOUSEHOLDID"

    Private Const CloseCaption As String = "Close"
    Private Const CancelCaption As String = "Cancel"

    ''' <summary>
    ''' Element and attribute names read from each Column node of a saved definition; the tablename
    ''' attribute is read by literal instead.
    ''' </summary>
    Private Const ColumnElementName As String = "Column"
    Private Const ColumnAttributeWidth As String = "width"
    Private Const ColumnAttributeDataType As String = "datatype"
    Private Const ColumnAttributeLength As String = "length"
    Private Const ColumnAttributeHeading As String = "colname"
    Private Const NextCaption As String = "&Next >"

#End Region

#Region "Properties"

    ''' <summary>
    ''' Must be set before the form is shown, because Load copies it into the shared ReportUtils and
    ''' derives the key table from it.
    ''' </summary>
    Public Property ReportType() As String
        Get
            Return mReportType
        End Get
        Set(ByVal Value As String)
            mReportType = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Clears the panel and passes the shared ReportUtils to the incoming control. It initializes
    ''' the control where needed and points F1 help at the matching page. Layout is suspended so the
    ''' clear and the add lay out once.
    ''' </summary>
    Private Sub UpdatePanel(ByRef CurrentControl As UserControl)

        pnlReportGenerator.SuspendLayout()
        pnlReportGenerator.Controls.Clear()
        CurrentControl.Dock = DockStyle.Fill

        ' ReportUtils is assigned before Initialize so the control builds itself from the current
        ' state; the selection control gets no Initialize call here.
        If CurrentControl.Name = ControlReportColumnSelect Then
            CType(CurrentControl, ctlReportColumnSelect).ReportUtils = mReportUtils
            CType(CurrentControl, ctlReportColumnSelect).Initialize()
            HelpProvider1.SetHelpKeyword(Me, "ReptGen\Report_Column_Selection_SCREEN.htm")
        ElseIf CurrentControl.Name = ControlReportSelect Then
            CType(CurrentControl, ctlReportSelect).ReportUtils = mReportUtils
            HelpProvider1.SetHelpKeyword(Me, "ReptGen\Report_Selection_SCREEN.htm")
        ElseIf CurrentControl.Name = ControlReportDestination Then
            CType(CurrentControl, ctlReportDestination).ReportUtils = mReportUtils
            CType(CurrentControl, ctlReportDestination).Initialize()
            HelpProvider1.SetHelpKeyword(Me, "ReptGen\Report_Destination_SCREEN.htm")
        ElseIf CurrentControl.Name = ControlFilter Then
            CType(CurrentControl, ctlReportFilter).ReportUtils = mReportUtils
            CType(CurrentControl, ctlReportFilter).Initialize()
            HelpProvider1.SetHelpKeyword(Me, "ReptGen\Report_Filter_SCREEN.htm")
        End If

        pnlReportGenerator.Controls.Add(CurrentControl)
        pnlReportGenerator.ResumeLayout()

    End Sub

    ''' <summary>
    ''' An unknown key yields an empty name, and GetPath then ends in "\ReportGenerator\\" with no
    ''' type folder.
    ''' </summary>
    Private Function GetFolderName(ByVal reportTypeKey As String) As String

        Select Case reportTypeKey

            Case VendorKey
                Return VendorCaption
            Case FiscalKey
                Return FiscalCaption
            Case RebateKey
                Return RebateCaption

            Case JournalKey
                Return JournalCaption
            Case ParticipantKey
                Return ParticipantCaption
            Case HouseholdKey
                Return HouseholdCaption

            Case Else
                Return ""

        End Select


    End Function

    ''' <summary>
    ''' Builds the folder of saved definitions for the current type from mReportUtils.ReportType,
    ''' e.g. an assembly in C:\App with type VENDORID gives C:\App\ReportGenerator\Vendor\.
    ''' </summary>
    Private Function GetPath() As String

        Dim assemblyPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)

        Dim sb As New StringBuilder

        sb.Append(assemblyPath)
        sb.Append(ReportGeneratorPath)
        sb.Append(GetFolderName(mReportUtils.ReportType))
        sb.Append("\")

        Return sb.ToString()

    End Function

    Private Sub frmReportGenerator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The help file is resolved relative to the application base directory, one level up in a
        ' help folder.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\ReptGen.chm"

        Try

            ' The icon and message texts come from the resource manager by numeric ID.
            Icon = mResourceManager.GetIcon(4148D)
            AcceptButton = btnNext
            CancelButton = btnCancel
            Text = FormTitle

            ' Add order is the wizard order: selection, filter, column selection, destination.
            WizManager.Add(New ctlReportSelect)

            Dim reportFilter As New ctlReportFilter
            ' The type is copied into shared state before the first step is shown, so the
            ' selection control receives a ReportUtils that already carries it.
            mReportUtils.ReportType = ReportType

            WizManager.Add(reportFilter)

            WizManager.Add(New ctlReportColumnSelect)
            WizManager.Add(New ctlReportDestination)

            ' Back starts disabled because the first step has nothing before it.
            btnBack.Enabled = False
            UpdatePanel(WizManager.GetCurrent())

            ' Maps the report type to its key table; an unrecognized type leaves KeyTable
            ' unchanged.
            Select Case mReportUtils.ReportType

                Case ParticipantKey
                    mReportUtils.KeyTable = "MEMBER"
                Case VendorKey
                    mReportUtils.KeyTable = "VENDOR"
                Case FiscalKey
                    mReportUtils.KeyTable = "FISCALYEAR"
                Case JournalKey
                    mReportUtils.KeyTable = "JOURNAL"
                Case RebateKey
                    mReportUtils.KeyTable = "REBATESUPPLIER"
                Case HouseholdKey
                    mReportUtils.KeyTable = "HOUSEHOLD"

            End Select

        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try

    End Sub

    ''' <summary>
    ''' Keeps Back disabled once navigation returns to the first step.
    ''' </summary>
    Private Sub WizManager_FirstItemReached() Handles WizManager.FirstItemReached

        Try

            btnBack.Enabled = False

        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try

    End Sub

    ''' <summary>
    ''' On the last step Next is disabled and Cancel reads Close. mStatus records this so a further
    ''' Next press does not advance.
    ''' </summary>
    Private Sub WizManager_LastItemReached() Handles WizManager.LastItemReached

        Try

            mStatus = FinishCaption
            btnNext.Enabled = False
            btnCancel.Text = CloseCaption

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub


    ''' <summary>
    ''' Checks and collects the current step before moving forward. Each Exit Sub leaves the wizard
    ''' on the current step, and the Finally block still restores the cursor.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click

        Cursor = Cursors.WaitCursor

        Try

            AcceptButton = btnNext
            btnBack.Enabled = True

            'Retrieve the filter information from the Query wizard
            If WizManager.GetCurrent.Name = ControlFilter Then

                ' A filter that has text but has not been tested prompts the user to test it.
                ' Declining, or a test that still fails, keeps the user on the filter step. An
                ' empty filter passes without a test.
                If (Not CType(WizManager.GetCurrent, ctlReportFilter).IsTested) AndAlso (mReportUtils.FilterSelected) <> ("") Then

                    If MsgBox(mResourceManager.GetString(5080D), _
                     MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                        CType(WizManager.GetCurrent, ctlReportFilter).Test()
                        If Not CType(WizManager.GetCurrent, ctlReportFilter).IsTested() Then
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If

                End If

                ' Adopts the filter control's ReportUtils as the shared state so later steps see
                ' its edits.
                mReportUtils = (CType(WizManager.GetCurrent, ctlReportFilter)).ReportUtils

            End If

            'Retrieve the reportcolumn  information from the Report column Selection  wizard
            If WizManager.GetCurrent.Name = ControlReportColumnSelect Then

                ' Leaving column selection needs at least one column; Nothing and an empty list
                ' show the same message.
                If mReportUtils.SelectedColumnInfo Is Nothing = True Then
                    MsgBox(mResourceManager.GetString(10360D), MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If


                If mReportUtils.SelectedColumnInfo.Count = 0 Then
                    MsgBox(mResourceManager.GetString(10360D), MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If


                mReportUtils = (CType(WizManager.GetCurrent, ctlReportColumnSelect)).ReportUtils

            End If

            If WizManager.GetCurrent.Name = ControlReportSelect Then

                ' The change flag is read, then reset on the control, so the next visit to the
                ' selection step starts unchanged.
                mIsChanged = CType(WizManager.GetCurrent, ctlReportSelect).IsChanged
                CType(WizManager.GetCurrent, ctlReportSelect).IsChanged = False


                ' For an existing report, the definition file is loaded from GetPath, and
                ' headings, query, table and columns are rebuilt from it.
                If mReportUtils.ReportDefinitionFileName <> NewItem Then

                    Dim ReportDefinitionFileNameSB As New StringBuilder

                    mReportDefinitionFileName = mReportUtils.ReportDefinitionFileName & ".xml"

                    Dim xmlReportDefinitionDocNode As New XmlDocument
                    ' With no resolver, external references in the file are not resolved during
                    ' Load.
                    xmlReportDefinitionDocNode.XmlResolver = Nothing
                    ReportDefinitionFileNameSB.Append(GetPath)
                    ReportDefinitionFileNameSB.Append(mReportDefinitionFileName)
                    xmlReportDefinitionDocNode.Load(ReportDefinitionFileNameSB.ToString)

                    mReportUtils.SelectedColumnInfo = New ColumnInfoItems
                    mReportUtils.SelectedColumnInfo.Clear()

                    ' Item(0) takes the first matching element. If Title1, Title2, Title3, Query
                    ' or Table is missing, the InnerText access throws; HandleException reports it
                    ' and the wizard stays on this step.
                    Dim TitleElementNode As XmlElement = xmlReportDefinitionDocNode.GetElementsByTagName("Title1").Item(0)
                    mReportUtils.Heading = TitleElementNode.InnerText

                    TitleElementNode = xmlReportDefinitionDocNode.GetElementsByTagName("Title2").Item(0)
                    mReportUtils.SubHeading1 = TitleElementNode.InnerText

                    TitleElementNode = xmlReportDefinitionDocNode.GetElementsByTagName("Title3").Item(0)
                    mReportUtils.SubHeading2 = TitleElementNode.InnerText

                    Dim QueryElementNode As XmlElement = xmlReportDefinitionDocNode.GetElementsByTagName("Query").Item(0)
                    mReportUtils.FilterSelected = QueryElementNode.InnerText

                    mReportUtils.SelectedColumnInfo.Clear()

                    ' GetElementsByTagName returns a list even when no Column elements exist, so
                    ' such a definition yields an empty column list.
                    Dim ColumnElementNodeListing As XmlNodeList = xmlReportDefinitionDocNode.GetElementsByTagName(ColumnElementName)

                    'whole table
                    Dim TableNameElementNode As XmlElement = xmlReportDefinitionDocNode.GetElementsByTagName("Table").Item(0)
                    mReportUtils.TableSelected = TableNameElementNode.InnerText

                    If Not ColumnElementNodeListing Is Nothing Then

                        'To loop all nodes found in the Document
                        For Each columnInfoNode As XmlNode In ColumnElementNodeListing

                            ' Each Column element becomes one ColumnInfo: its text is the heading,
                            ' and its attributes supply the name, table and data type. The width
                            ' attribute is parsed as an Integer into both length and width, and a
                            ' missing attribute or non-numeric width throws.
                            Dim columnInfoItem As New ColumnInfo

                            Dim columnWidthAttributes As XmlAttribute = columnInfoNode.Attributes(ColumnAttributeWidth)
                            Dim columnColNameAttributes As XmlAttribute
                            Dim columnTableNameAttributes As XmlAttribute

                            columnInfoItem.ColumnLength = CType(columnWidthAttributes.InnerText, Integer)
                            columnInfoItem.ColumnWidth = CType(columnWidthAttributes.InnerText, Integer)

                            columnInfoItem.ColumnHeading = columnInfoNode.InnerText

                            columnColNameAttributes = columnInfoNode.Attributes(ColumnAttributeHeading)
                            columnInfoItem.ColumnName = columnColNameAttributes.InnerText

                            columnTableNameAttributes = columnInfoNode.Attributes("tablename")
                            columnInfoItem.TableName = columnTableNameAttributes.InnerText


                            Dim columnDataTypeAttributes As XmlAttribute = columnInfoNode.Attributes(ColumnAttributeDataType)
                            columnInfoItem.ColumnDataType = columnDataTypeAttributes.InnerText

                            'adding to the List of Selected Column Attributes
                            mReportUtils.SelectedColumnInfo.Add(columnInfoItem)

                        Next
                    End If
                    mReportUtils.ReportDefinition = ""

                    Text = FormTitleWithQuery & mReportDefinitionFileName & "]"
                Else

                    ' For a new report, state is wiped only when the selection changed, so
                    ' pressing Next again on an unchanged selection keeps earlier work.
                    mReportUtils.ReportDefinition = String.Empty

                    'Cleaning up data
                    If mIsChanged Then

                        mReportUtils.TableSelected = ""
                        mReportUtils.SelectedColumnInfo = New ColumnInfoItems
                        mReportUtils.FilterSelected = ""
                        mReportUtils.TableToJoin = ""
                        mReportUtils.SubHeading1 = ""
                        mReportUtils.SubHeading2 = ""
                        mReportUtils.Heading = ""

                    End If

                    Text = FormTitle


                End If

            End If

            ' On the last step Next only disables itself; otherwise the next control is shown
            ' through UpdatePanel.
            If mStatus = FinishCaption Then

                btnNext.Enabled = False

            Else
                UpdatePanel(WizManager.GetNext())
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try


    End Sub


    ''' <summary>
    ''' Collects the column selections and remembers a destination report name before stepping back,
    ''' then undoes the last-step state set by LastItemReached.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack.Click

        AcceptButton = btnBack
        Cursor = Cursors.WaitCursor

        Try

            If WizManager.GetCurrent.Name = ControlReportColumnSelect Then

                mReportUtils = (CType(WizManager.GetCurrent, ctlReportColumnSelect)).ReportUtils

            End If


            If WizManager.GetCurrent.Name = ControlReportDestination Then
                ' An empty report name keeps the previous file name.
                If (CType(WizManager.GetCurrent, ctlReportDestination)).ReportName <> "" Then
                    mReportDefinitionFileName = CType(WizManager.GetCurrent, ctlReportDestination).ReportName
                End If
            End If

            UpdatePanel(WizManager.getPrevious())
            ' NextCaption differs from FinishCaption, so Next advances again.
            mStatus = NextCaption
            btnNext.Enabled = True
            btnCancel.Text = CancelCaption

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Cursor = Cursors.WaitCursor

        Try

            ' Acts only when the button reads Close, which happens once the last step has been
            ' reached.
            If btnCancel.Text = CloseCaption Then

                'Ask for confirmation only when no printing action has been selected.
                If (CType(WizManager.GetCurrent, ctlReportDestination)).IsPrintingActionSelected = False Then

                    If MsgBox(mResourceManager.GetString(5081D), _
                     MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                        Me.Dispose()
                    Else
                        Me.DialogResult = DialogResult.None
                    End If
                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub


End Class
