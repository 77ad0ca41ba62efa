' Lists the classes already scheduled for one household on one date and lets the user pick one.
' The caller sets AgencyId, ClinicId, HouseholdId and ClassDate before the form loads. Load then
' builds the title from the date and calls Initialize. Initialize fetches the schedules through
' the calendar service agent, keeps the household's classes that have filled seats, and binds them
' to the grid. OK stores the current row in PrevScheduledClassItem for the caller to read.
Imports DRALENIA.BPDS.DataAccess
Imports System.Text

Namespace WIC.Windows.Calendar
Public Class frmPrevClasses
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Constants "

    Private Const Title As String = "Previously Scheduled Classes"

    ' Class Schedule list
    Private Const ClassTimeMappingColumn As String = "ClassTime"
    ''' <summary>
    ''' Each grid column has a mapping name (a property of the list item), header text, and a width
    ''' kept as a string and converted to Integer when the column is added, e.g. "60" becomes 60.
    ''' </summary>
    Private Const ClassTimeHeaderColumn As String = "Time"
    Private Const ClassTimeWidthHeaderColumn As String = "60"
    Private Const MemberNameMappingColumn As String = "MemberName"
    Private Const MemberNameHeaderColumn As String = "Member Name"
    Private Const MemberNameWidthHeaderColumn As String = "160"
    Private Const DurationMappingColumn As String = "Duration"
    Private Const DurationHeaderColumn As String = "Duration"
    Private Const DurationWidthHeaderColumn As String = "70"
    Private Const ClassTopicMappingColumn As String = "ClassTopic"
    Private Const ClassTopicHeaderColumn As String = "Group Topic"
    Private Const ClassTopicWidthHeaderColumn As String = "170"
    Private Const LanguageMappingColumn As String = "Language"
    Private Const LanguageHeaderColumn As String = "Language"
    Private Const LanguageWidthHeaderColumn As String = "100"

#End Region

#Region " Private Members "
	''' <summary>
	''' Set through the properties before Load runs; Initialize calls Trim on the three ids, so a
	''' Nothing id raises an exception there.
	''' </summary>
	Private mAgencyId As String
	Private mClinicId As String
	Private mHouseholdId As String
	Private mClassDate As Date
	''' <summary>
	''' The filtered, de-duplicated list bound to the grid; btnOK_Click indexes it by the current
	''' grid row.
	''' </summary>
	Private mPrevScheduledClassItems As WIC.Calendar.ClassScheduleListItems
	''' <summary>
	''' The class chosen with OK; it stays Nothing unless OK is pressed while the list has rows.
	''' </summary>
	Private mPrevScheduledClassItem As WIC.Calendar.ClassScheduleListItem
#End Region

#Region " Constructors "

    Public Sub New()
        MyBase.new()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

#Region " Properties "
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal value As String)
            mAgencyId = value
        End Set
    End Property

    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal value As String)
            mClinicId = value
        End Set
    End Property

    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal value As String)
            mHouseholdId = value
        End Set
    End Property

    ''' <summary>
    ''' Exposed as String but stored as Date, so the setter converts the text to a Date and the
    ''' getter converts the Date back to text.
    ''' </summary>
    Public Property ClassDate() As String
        Get
            Return mClassDate
        End Get
        Set(ByVal value As String)
            mClassDate = value
        End Set
    End Property

    Public Property PrevScheduledClassItem() As WIC.Calendar.ClassScheduleListItem
        Get
            Return mPrevScheduledClassItem
        End Get
        Set(ByVal Value As WIC.Calendar.ClassScheduleListItem)
            mPrevScheduledClassItem = Value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Called from Load after the properties are set. Errors are rethrown so Load's handler reports
    ''' them.
    ''' </summary>
    Public Sub Initialize()
        Dim aClassScheduleItems As WIC.Calendar.ClassScheduleListItems
        Dim aClassScheduleItem As WIC.Calendar.ClassScheduleListItem
        Dim aFilters As DRALENIA.BPDS.DataAccess.Filters
        Try
            aClassScheduleItems = WIC.ServiceAgents.Instance.CalendarServicesAgent().GetClassSchedules(mAgencyId.Trim(), mClinicId.Trim(), mHouseholdId.Trim(), mClassDate)
            aFilters = New DRALENIA.BPDS.DataAccess.Filters()

            ' Narrows the service result to rows whose HouseholdId equals the trimmed household
            ' id.
            aFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("HouseholdId", DRALENIA.BPDS.DataAccess.OperatorType.And, mHouseholdId.Trim()), DRALENIA.BPDS.DataAccess.ComparerType.Equal)
            aClassScheduleItems = CType(aClassScheduleItems.Search(aFilters), WIC.Calendar.ClassScheduleListItems)

            ' Sorts on the raw ClassTime values, before they are converted further down.
            aClassScheduleItems.Sort(ClassTimeMappingColumn, DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            'Adding the item into class schedule items and only add if any seats of the class are filled.
            mPrevScheduledClassItems = New WIC.Calendar.ClassScheduleListItems()

            ' Keeps only classes with at least one seat filled, and only the first row for each
            ' ClassScheduleId, because the sorted list can hold the same schedule more than once.
            For Each aClassScheduleItem In aClassScheduleItems
                aFilters = New Filters()
                aFilters.Add(New Filter("ClassScheduleId", OperatorType.And, aClassScheduleItem.ClassScheduleId), ComparerType.Equal)

                If aClassScheduleItem.SeatsFilled > 0 And Not mPrevScheduledClassItems.Contains(aFilters) Then
                    ' Converts ClassTime only for kept rows, so the grid shows the value produced
                    ' by ConvertStringToTime.
                    aClassScheduleItem.ClassTime = WIC.Common.Utilities.ConvertStringToTime(aClassScheduleItem.ClassTime)

                    mPrevScheduledClassItems.Add(aClassScheduleItem)
                End If
            Next

            AddScheduledColumnsToDataGrid()

            dgScheduleList.DataSource = mPrevScheduledClassItems
            dgScheduleList.Refresh()

            ' An empty list leaves both buttons disabled, so OK cannot run against a list with no
            ' rows.
            If dgScheduleList.VisibleRowCount > 0 Then
                dgScheduleList.Select(0)
                btnOK.Enabled = True
                btnCancel.Enabled = True
            Else
                btnOK.Enabled = False
                btnCancel.Enabled = False
            End If
        Catch ex As System.Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the single table style for the grid. It runs on each Initialize call, after the list
    ''' has been built.
    ''' </summary>
    Private Sub AddScheduledColumnsToDataGrid()

        Dim aGridTableStyle As DataGridTableStyle = New DataGridTableStyle()

        aGridTableStyle.RowHeadersVisible = False
        ' For a bound collection, the DataGrid applies a table style only when its MappingName
        ' matches the collection's type name, so this must stay in step with
        ' ClassScheduleListItems.
        aGridTableStyle.MappingName = "ClassScheduleListItems"


        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aGridTableStyle, ClassTimeMappingColumn, ClassTimeHeaderColumn, CType(ClassTimeWidthHeaderColumn, Integer), "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aGridTableStyle, MemberNameMappingColumn, MemberNameHeaderColumn, CType(MemberNameWidthHeaderColumn, Integer), "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aGridTableStyle, DurationMappingColumn, DurationHeaderColumn, CType(DurationWidthHeaderColumn, Integer), "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aGridTableStyle, ClassTopicMappingColumn, ClassTopicHeaderColumn, CType(ClassTopicWidthHeaderColumn, Integer), "", HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aGridTableStyle, LanguageMappingColumn, LanguageHeaderColumn, CType(LanguageWidthHeaderColumn, Integer), "", HorizontalAlignment.Left, False)

        dgScheduleList.TableStyles.Add(aGridTableStyle)
        dgScheduleList.AllowSorting = True
        dgScheduleList.AllowNavigation = False
        aGridTableStyle = Nothing
    End Sub

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Sets DialogResult to OK, which closes the modal form; errors are shown through
    ''' HandleException instead of propagating.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            'if there is any class in the list
            If mPrevScheduledClassItems.Count > 0 Then
                ' Relies on the grid's current row index matching the item's position in
                ' mPrevScheduledClassItems.
                mPrevScheduledClassItem = mPrevScheduledClassItems(dgScheduleList.CurrentRowIndex)
            End If

            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Disposes the form without choosing a class, so PrevScheduledClassItem keeps its earlier
    ''' value.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

    Private Sub frmPrevClasses_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' Help file is looked up one folder above the application's base directory, under help.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\Clinic.chm"

        ' Title becomes the base text, the month's description from the Months dictionary, the
        ' day, a comma, and the year.
        Dim aTitle As StringBuilder = New StringBuilder(Title)

        Try
            With aTitle
                .Append(" ")
                .Append(WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.Months, mClassDate.Month.ToString(), False))
                .Append(" ")
                .Append(mClassDate.Day.ToString())
                .Append(", ")
                .Append(mClassDate.Year.ToString())
            End With

            Me.Text = aTitle.ToString()

            ' Appends the household id to the group box's designer text.
            grpScheduleList.Text = New StringBuilder(grpScheduleList.Text).Append(" ").Append(HouseholdId).ToString()

            ' Runs last so that any failure is reported under the finished title.
            Initialize()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            aTitle = Nothing

            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Any selection change re-enables both buttons.
    ''' </summary>
    Private Sub dgScheduleList_SelectionChanged() Handles dgScheduleList.SelectionChanged
        btnOK.Enabled = True
        btnCancel.Enabled = True
    End Sub

#End Region

End Class
End Namespace
