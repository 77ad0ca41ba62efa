' Loads the state's custom check layout, lets the user edit it, and saves it. LoadLayout makes one
' uspGetCheckLayout call. The first row of result set 0 fills the text boxes, result set 4 is
' copied into the typed table mDetails that the grid edits, and result set 5 becomes the font list
' of the combo column. On OK the grid's pending edit is committed, Verify throws on a missing
' value, and GetLayout rebuilds a CheckLayout from the text boxes and mDetails for
' SaveCheckLayout. mLayoutID and mDescription are read at load and sent back unchanged on save.
#Region "Imports"

Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.ServiceAgents
Imports WIC.Shared.Security
Imports DRALENIA.BPDS.Windows.Forms

#End Region

''' <summary>
''' Shows the state's custom check layout (checks per page, check height, item offset, whether it
''' is used) and the position, font and justification of each printed field, and saves them. The
''' layout comes from uspGetCheckLayout, whose result sets are, in order: the layout, the state's
''' business rules, the font families, the font display sizes, the layout's fields and the fonts.
''' </summary>
Public Class frmCheckLayoutConfiguration
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Constructor"

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region "Declarations"

    ''' <summary>
    ''' Indexes into uspGetCheckLayout's result sets; sets 1 to 3 (business rules, font families,
    ''' display sizes) are not read here.
    ''' </summary>
    Private Const CheckLayoutTable As Integer = 0
    Private Const CheckLayoutDetailTable As Integer = 4
    Private Const CheckFontsTable As Integer = 5

    Private Const FormTitle As String = "Check Layout Configuration"

    ''' <summary>
    ''' Stays 0 when the procedure returns no layout row; it is sent back with the layout and with
    ''' every detail.
    ''' </summary>
    Private mLayoutID As Integer
    ''' <summary>
    ''' Not shown for editing; it is kept only so the save sends the description back as it was
    ''' read.
    ''' </summary>
    Private mDescription As String = String.Empty
    ''' <summary>
    ''' Typed copy of the layout's fields that the grid is bound to; GetLayout reads the edited rows
    ''' from it.
    ''' </summary>
    Private mDetails As DataTable
    Private mResourceManager As New ResourceManager
    Private mBrokenRules As New DRALENIA.BPDS.Rules

#End Region

#Region "Form Event Procedures"

    Private Sub frmCheckLayoutConfiguration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\RefUtil.chm"
        Try
            Text = FormTitle
            Me.Icon = mResourceManager.GetIcon(4127D)
            ' The data is read only once; the dialog closes after a save, so it never reloads.
            LoadLayout()
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Control Event Procedures"

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor = Cursors.WaitCursor
        Try
            ' Commits a cell still in edit mode into mDetails, so a value typed but not yet left
            ' is included in the save.
            dgvLayoutDetails.EndEdit()
            ' A missing value throws here and is caught below, so nothing is saved and the dialog
            ' stays open.
            Verify()
            Instance.FoodInstrumentServiceAgent.SaveCheckLayout(GetLayout())
            ' Set only after the save returns without an exception; this closes the dialog when it
            ' is shown modally.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub txtNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtChecksPerPage.KeyPress, txtCheckHeight.KeyPress, txtCheckItemOffset.KeyPress
        ' Only digits and control keys such as Backspace get through to these boxes.
        e.Handled = Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar))
    End Sub

    Private Sub dgvLayoutDetails_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvLayoutDetails.DataError
        ' A position that is not a whole number is refused in the cell without the grid's own
        ' error dialog.
        e.ThrowException = False
        ' Cancelling keeps the cell in edit mode, so the user corrects the value in place.
        e.Cancel = True
    End Sub

#End Region

#Region "Private Methods"

    Private Sub LoadLayout()
        Dim parameters As New List(Of String())
        ' The procedure is called with no parameters.
        Dim layoutData As DataSet = Instance.SystemServicesAgent().GetSprocDataSet("uspGetCheckLayout", parameters.ToArray, False)

        ' With no layout row, the text boxes keep their designer values and mLayoutID stays 0.
        If layoutData.Tables(CheckLayoutTable).Rows.Count > 0 Then
            Dim layout As DataRow = layoutData.Tables(CheckLayoutTable).Rows(0)
            mLayoutID = ToInteger(ValueOf(layout, "LayoutID"))
            ' CStr would fail on DBNull, so a null description becomes an empty string.
            mDescription = CStr(If(IsDBNull(ValueOf(layout, "Description")), String.Empty, ValueOf(layout, "Description")))
            ' A null count shows as "0", and a fractional one is rounded by ToInteger.
            txtChecksPerPage.Text = CStr(ToInteger(ValueOf(layout, "ChecksPerPage")))
            txtCheckHeight.Text = CStr(ToInteger(ValueOf(layout, "CheckHeight")))
            txtCheckItemOffset.Text = CStr(ToInteger(ValueOf(layout, "CheckItemOffset")))
            ' IsYes accepts a Boolean or Y, YES, TRUE or 1 in any case.
            chkUseThisLayout.Checked = IsYes(ValueOf(layout, "UseCheckLayout"))
        End If

        ' The fields are copied into a table of known types, which the grid edits.
        mDetails = New DataTable("CheckLayoutDetails")
        With mDetails.Columns
            .Add("FieldID", GetType(Integer))
            .Add("Description", GetType(String))
            .Add("CheckPropertyName", GetType(String))
            .Add("XPosition", GetType(Integer))
            .Add("YPosition", GetType(Integer))
            .Add("FontID", GetType(Integer))
            .Add("RightJustified", GetType(Boolean))
            .Add("TestCharacters", GetType(String))
        End With
        For Each detail As DataRow In layoutData.Tables(CheckLayoutDetailTable).Rows
            ' Columns that are absent or null come through ValueOf and the helpers as 0, an empty
            ' string or False, so every row holds non-null values.
            mDetails.Rows.Add(ToInteger(ValueOf(detail, "FieldID")), _
                              "" & ToText(ValueOf(detail, "Description")), _
                              "" & ToText(ValueOf(detail, "CheckPropertyName")), _
                              ToInteger(ValueOf(detail, "XPosition")), _
                              ToInteger(ValueOf(detail, "YPosition")), _
                              ToInteger(ValueOf(detail, "FontID")), _
                              IsYes(ValueOf(detail, "RightJustified")), _
                              "" & ToText(ValueOf(detail, "TestCharacters")))
        Next

        ' Each font is listed by its family and display size.
        Dim fonts As New DataTable
        fonts.Columns.Add("FontID", GetType(Integer))
        fonts.Columns.Add("Description", GetType(String))
        For Each font As DataRow In layoutData.Tables(CheckFontsTable).Rows
            ' The list text is the family and display size joined by a space; a font with no
            ' display size lists as the family alone, with the trailing space trimmed.
            fonts.Rows.Add(ToInteger(ValueOf(font, "FontID")), (ToText(ValueOf(font, "FontFamily")) & " " & ToText(ValueOf(font, "FontDisplaySize"))).Trim)
        Next

        With dgvLayoutDetails
            ' With auto-generation off, only the columns added here appear; FieldID and
            ' CheckPropertyName stay hidden in mDetails for GetLayout to read.
            .AutoGenerateColumns = False
            .Columns.Clear()
            ' Field names are read-only, so only the position, font, justification and test
            ' characters are edited.
            .Columns.Add(NewTextColumn("Description", "Field", 180, True))
            .Columns.Add(NewTextColumn("XPosition", "X Position", 80, False))
            .Columns.Add(NewTextColumn("YPosition", "Y Position", 80, False))
            Dim fontColumn As New DataGridViewComboBoxColumn
            fontColumn.Name = "FontID"
            fontColumn.DataPropertyName = "FontID"
            fontColumn.HeaderText = "Font"
            fontColumn.Width = 130
            ' The cell stores a FontID and shows the matching font's Description.
            fontColumn.DataSource = fonts
            fontColumn.DisplayMember = "Description"
            fontColumn.ValueMember = "FontID"
            .Columns.Add(fontColumn)
            Dim rightColumn As New DataGridViewCheckBoxColumn
            rightColumn.Name = "RightJustified"
            rightColumn.DataPropertyName = "RightJustified"
            rightColumn.HeaderText = "Right Justified"
            rightColumn.Width = 60
            .Columns.Add(rightColumn)
            .Columns.Add(NewTextColumn("TestCharacters", "Test Characters", 100, False))
            ' Bound after the columns exist, so each column attaches to the mDetails column named
            ' by its DataPropertyName.
            .DataSource = mDetails
        End With
    End Sub

    ''' <summary>
    ''' Name and DataPropertyName are both set to the table column name, so the grid column binds to
    ''' the mDetails column of that name.
    ''' </summary>
    Private Shared Function NewTextColumn(ByVal name As String, ByVal heading As String, ByVal width As Integer, ByVal isReadOnly As Boolean) As DataGridViewTextBoxColumn
        Dim column As New DataGridViewTextBoxColumn
        column.Name = name
        column.DataPropertyName = name
        column.HeaderText = heading
        column.Width = width
        column.ReadOnly = isReadOnly
        Return column
    End Function

    ''' <summary>
    ''' Checks per page must be at least 1; the height and offset must be filled in.
    ''' </summary>
    Private Sub Verify()
        ' Both are cleared first, so marks and rules from an earlier attempt do not remain.
        mBrokenRules.Clear()
        ClearHalo()

        ' Val of a blank box is 0, so both blank and "0" fail, with the required-value message.
        If Val(txtChecksPerPage.Text) < 1 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10032D).Replace("{Control Label}", lblChecksPerPage.Text), "", CStr(txtChecksPerPage.Tag))
        End If
        ' Height and offset only have to be non-blank; a zero is accepted.
        If txtCheckHeight.Text.Trim.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10032D).Replace("{Control Label}", lblCheckHeight.Text), "", CStr(txtCheckHeight.Tag))
        End If
        If txtCheckItemOffset.Text.Trim.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10032D).Replace("{Control Label}", lblCheckItemOffset.Text), "", CStr(txtCheckItemOffset.Tag))
        End If

        ' All the checks run first, so every missing value is reported at once.
        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub

    ''' <summary>
    ''' The layout and its fields as entered, stamped with the current user and time.
    ''' </summary>
    Private Function GetLayout() As CheckLayout
        Dim layout As New CheckLayout
        With layout
            .LayoutID = mLayoutID
            .Description = mDescription
            ' Val reads the leading digits, and the key filter leaves only digits in these boxes.
            .ChecksPerPage = CInt(Val(txtChecksPerPage.Text))
            .CheckHeight = CInt(Val(txtCheckHeight.Text))
            .CheckItemOffset = CInt(Val(txtCheckItemOffset.Text))
            .UseThisLayout = chkUseThisLayout.Checked
            .ModifyUserId = ApplicationManager.CurrentStaffMember.Identity.Name
            .ModifyDttm = Now
        End With
        ' Every row is sent, changed or not, in load order.
        For Each row As DataRow In mDetails.Rows
            Dim detail As New CheckLayoutDetail
            With detail
                .LayoutID = mLayoutID
                ' CInt and CStr are used directly because LoadLayout filled these hidden columns
                ' with non-null values.
                .FieldID = CInt(row("FieldID"))
                .Description = CStr(row("Description"))
                .CheckPropertyName = CStr(row("CheckPropertyName"))
                ' ToInteger turns a null cell into 0.
                .XPosition = ToInteger(row("XPosition"))
                .YPosition = ToInteger(row("YPosition"))
                .FontID = ToInteger(row("FontID"))
                ' AndAlso stops before CBool when the cell is DBNull, which then counts as False.
                .RightJustified = Not IsDBNull(row("RightJustified")) AndAlso CBool(row("RightJustified"))
                .TestCharacters = ToText(row("TestCharacters"))
            End With
            layout.CheckLayoutDetails.Add(detail)
        Next
        Return layout
    End Function

    ''' <summary>
    ''' The row's value of the named column; DBNull when the result set has no such column.
    ''' </summary>
    Private Shared Function ValueOf(ByVal row As DataRow, ByVal columnName As String) As Object
        ' A column missing from the result set gives DBNull, which ToInteger, ToText and IsYes
        ' turn into 0, an empty string and False.
        If row.Table.Columns.Contains(columnName) Then Return row(columnName)
        Return DBNull.Value
    End Function

    Private Shared Function ToInteger(ByVal value As Object) As Integer
        If value Is Nothing OrElse IsDBNull(value) Then Return 0
        ' Val reads the leading number and CInt rounds half to even: "12abc" gives 12, "2.5" gives
        ' 2, "3.5" gives 4 and "abc" gives 0.
        Return CInt(Val(value.ToString))
    End Function

    Private Shared Function ToText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return String.Empty
        Return value.ToString.Trim
    End Function

    ''' <summary>
    ''' Flags are stored as Y or N; a Boolean column is read as it is.
    ''' </summary>
    Private Shared Function IsYes(ByVal value As Object) As Boolean
        If value Is Nothing OrElse IsDBNull(value) Then Return False
        ' A Boolean value is returned as it is.
        If TypeOf value Is Boolean Then Return CBool(value)
        Select Case value.ToString.Trim.ToUpper
            ' The text is trimmed and upper-cased first, so " y " is True, while "N", "0" or any
            ' other text is False.
            Case "Y", "YES", "TRUE", "1"
                Return True
            Case Else
                Return False
        End Select
    End Function

#End Region

End Class
