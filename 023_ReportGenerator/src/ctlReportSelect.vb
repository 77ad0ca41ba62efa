' Lists saved report definitions by name and records the chosen name on the shared ReportUtils
' object. The report type held by ReportUtils picks a subfolder under the ReportGenerator folder
' beside the running assembly, and the XML files in it are listed without their extensions. On
' load the list shows a [New] entry first, then at most 25 file names, plus a [More...] entry when
' more files exist. Double-clicking [More...] reloads the full list. ReportUtils must be assigned
' before the control loads, because both the listing and the selection handler read it, and any
' exception is passed to the parent form's HandleException.
Imports System.IO
Imports System.Reflection
Imports System.Text

Public Class ctlReportSelect

#Region " Constants "
    ''' <summary>
    ''' These are sentinel list entries: [New] is always at index 0, and [More...] only ever appears
    ''' as the last entry.
    ''' </summary>
    Private Const NewItem As String = "[New]"
    Private Const SearchPattern As String = "*.xml"
    Private Const ReportGeneratorPath As String = "\ReportGenerator\"
    Private Const VendorCaption As String = "Vendor"
    ''' <summary>
    ''' Each key is a report type code matched against ReportUtils.ReportType, and its caption is
    ''' the subfolder name that GetPath uses.
    ''' </summary>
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
    Private Const MoreItem As String = "[More...]"

#End Region

#Region " Properties: "
    Private mReportUtils As ReportUtils

    Public Property ReportUtils() As ReportUtils
        Get
            Return mReportUtils
        End Get
        Set(ByVal Value As ReportUtils)
            mReportUtils = Value
        End Set
    End Property

    Private mIsChanged As Boolean
    Public Property IsChanged() As Boolean
        Get
            Return mIsChanged
        End Get
        Set(ByVal Value As Boolean)
            mIsChanged = Value
        End Set
    End Property

#End Region

#Region " Function "
    ''' <summary>
    ''' An unmatched or empty report type returns an empty string, so the path GetPath builds then
    ''' ends in two separators directly under the ReportGenerator folder.
    ''' </summary>
    Private Function GetFolderName(ByVal reportType As String) As String
        Select Case reportType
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
        End Select

        Return ""
    End Function

    Private Function GetPath() As String
        ' The folder is resolved from the executing assembly's location, not from the current
        ' working directory.
        Dim BasePath As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location)

        Dim sb As New StringBuilder
        sb.Append(BasePath)
        sb.Append(ReportGeneratorPath)
        sb.Append(GetFolderName(mReportUtils.ReportType))
        sb.Append("\")
        Return sb.ToString
    End Function
#End Region

#Region " Event Handler: "
    Private Sub ctlReportSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            lblMessage1.ForeColor = SystemColors.Highlight
            lblMessage2.ForeColor = SystemColors.Highlight
            lstReportName.Items.Add(NewItem)
            ' Selecting index 0 raises SelectedIndexChanged, which writes [New] into ReportUtils
            ' and sets IsChanged before any file is listed.
            lstReportName.SetSelected(0, True)

            If Directory.Exists(GetPath) Then
                Dim Files As String() = Directory.GetFiles(GetPath, SearchPattern)

                For i As Int32 = 0 To Files.Length - 1
                    Dim reportFile As New FileInfo(Files(i))
                    '-- Truncate the filename
                    Dim filename As String() = reportFile.Name.Split("."c)
                    If i <= 24 Then '-- Only add 25 items
                        ' Only the text before the first dot is kept, so a file named Q1.Sales.xml
                        ' is shown as Q1.
                        lstReportName.Items.Add(filename(0))
                    End If
                Next
                ' [More...] is added only when there are more than 25 files.
                If Files.Length > 25 Then
                    lstReportName.Items.Add(MoreItem)
                End If
            End If

        Catch ex As Exception
            ' ParentForm must be a DRALENIA.BPDS.Windows.Forms.Form, or this cast throws inside
            ' the handler.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try

    End Sub

    Private Sub lstReportName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstReportName.SelectedIndexChanged

        Try
            ' The displayed name is stored, not a full path, and the [New] and [More...] entries
            ' are stored the same way as file names.
            mReportUtils.ReportDefinitionFileName = lstReportName.Text
            mIsChanged = True

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try

    End Sub

    Private Sub lstReportName_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstReportName.DoubleClick

        Try
            ' Only the [More...] entry reacts to a double-click; any other entry keeps just the
            ' effect of the selection handler.
            If lstReportName.Text = ctlReportSelect.MoreItem Then

                ' Clearing the list and reselecting [New] resets ReportDefinitionFileName to [New]
                ' through the selection handler.
                lstReportName.Items.Clear()
                lstReportName.Items.Add(NewItem)
                lstReportName.SetSelected(0, True)

                If Directory.Exists(GetPath) Then
                    Dim Files As String() = Directory.GetFiles(GetPath, SearchPattern)

                    ' This rebuild has no 25-item cap and adds no [More...] entry, so 30 files
                    ' give [New] plus 30 names.
                    For i As Int32 = 0 To Files.Length - 1
                        Dim reportFile As New FileInfo(Files(i))
                        '-- Truncate the filename 
                        Dim filename As String() = reportFile.Name.Split("."c)
                        lstReportName.Items.Add(filename(0))
                    Next
                End If

            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try

    End Sub

#End Region

End Class 'ReportGenerator.CtlReportSelect
