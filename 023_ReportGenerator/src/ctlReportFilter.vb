' Lets the user build a SQL where-clause filter for a report by choosing a table, a column, an
' operator and one or two values, and then test that filter against the report service. Tables
' come from GetTables for the report type, and columns come from GetTableFields whenever the table
' changes. The chosen column's data type sets the input mask on both value editors. BuildQuery
' appends each condition to txtFilter, the AND/OR buttons join conditions, and Test reads table
' prefixes back out of that text, adds join predicates on the key table and runs the query through
' GetReportData. The filter text, selected table, table cache and relations are shared with the
' host through mReportUtils, and mIsTested is reset by any edit of the filter text.
Imports System.XML
Imports System.Text
Imports DRALENIA.BPDS
Imports WIC
Imports WIC.ServiceAgents

Public Class ctlReportFilter
    Inherits System.Windows.Forms.UserControl

#Region "Member Variables"
    ''' <summary>
    ''' Looks up message strings and button images by numeric id.
    ''' </summary>
    Private mResourceManager As New Common.ResourceManager
    Private mReportType As String
    ''' <summary>
    ''' Column metadata for the currently selected table, in the same order as the items of
    ''' lstFieldName, because it is that list's DataSource; replaced on every table change.
    ''' </summary>
    Private mColumnInfoItems As New Utilities.ColumnInfoItems
    ''' <summary>
    ''' Filled by Verify and cleared at the start of each Verify call.
    ''' </summary>
    Private mBrokenRules As New Rules
    ''' <summary>
    ''' Shared state object exchanged with the host: filter text, selected table, cached tables, key
    ''' table, report type and the relations string produced by Test.
    ''' </summary>
    Private mReportUtils As New ReportUtils
    ''' <summary>
    ''' True only after Test found at least one row and the filter text has not been edited since.
    ''' </summary>
    Private mIsTested As Boolean
    ''' <summary>
    ''' Table names from the service, bound to cboTableName, so a position in this list equals a
    ''' combo index.
    ''' </summary>
    Private mTables As New ArrayList
    ''' <summary>
    ''' Tables referenced by the filter, with each key equal to its value; rebuilt by Test and
    ''' handed out as FilterTables by the ReportUtils getter.
    ''' </summary>
    Private mTableNames As New Hashtable

#End Region

#Region "Constants"
    ''' <summary>
    ''' These captions are both the items shown in cboOperator and the values BuildQuery and the
    ''' operator handler compare against, so renaming one changes matching.
    ''' </summary>
    Private Const OperatorTypeEqualTo As String = "Equal To"
    Private Const OperatorTypeNotEqualTo As String = "Not Equal To"
    Private Const OperatorTypeGreaterThan As String = "Greater Than"
    Private Const OperatorTypeGreaterThanOrEqualTo As String = "Greater Than or Equal To"
    Private Const OperatorTypeLessThan As String = "Less Than"
    Private Const OperatorTypeLessThanOrEqualTo As String = "Less Than or Equal To"
    Private Const OperatorTypeLike As String = "Like"
    Private Const OperatorTypeBetween As String = "Between"
    ''' <summary>
    ''' Compared with the last three and last two characters of the trimmed filter text to detect a
    ''' trailing connector; the comparison is case-sensitive.
    ''' </summary>
    Private Const ANDCaption As String = "AND"
    Private Const ORCaption As String = "OR"
    ''' <summary>
    ''' Matched case-sensitively against the ColumnDataType returned for each column.
    ''' </summary>
    Private Const DataTypeBigInt As String = "bigint"
    Private Const DataTypeVarChar As String = "varchar"
    Private Const DataTypeNVarChar As String = "nvarchar"
    Private Const DataTypeNumeric As String = "numeric"
    Private Const DataTypeFloat As String = "float"
    Private Const DataTypeDate As String = "datetime"
    Private Const DataTypeText As String = "text"
    Private Const DataTypeInt As String = "int"
    Private Const DataTypeChar As String = "char"
    Private Const DataTypeDecimal As String = "decimal"
    ''' <summary>
    ''' Mask characters: each '9' accepts a digit and each 'a' a character; DateMask is a fixed
    ''' pattern that ignores column length.
    ''' </summary>
    Private Const NumericMask As Char = "9"c
    Private Const CharacterMask As Char = "a"c
    Private Const DateMask As String = "##/##/####"
    ''' <summary>
    ''' Appended as the last line of the message Test shows when the query fails.
    ''' </summary>
    Private Const ErrorMessage As String = "Please modify the SQL Statement if defining a filter and try again.."
#End Region

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Properties"

    ''' <summary>
    ''' The getter copies the current filter text and table set into the shared object first, so
    ''' callers never get stale values. The setter swaps the object and reselects the combo entry
    ''' that matches its TableSelected; if several entries match, the last one wins, and if none
    ''' match, index 0 is used because indx starts at zero.
    ''' </summary>
    Public Property ReportUtils() As ReportUtils
        Get
            mReportUtils.FilterSelected = Me.txtFilter.Text
            mReportUtils.FilterTables = mTableNames
            Return mReportUtils
        End Get
        Set(ByVal Value As ReportUtils)
            mReportUtils = Value
            If Not mTables Is Nothing Then
                If mTables.Count > 0 Then
                    Dim indx As Integer
                    Dim idx As Integer
                    For idx = 0 To mTables.Count - 1
                        If mTables.Item(idx) = mReportUtils.TableSelected Then
                            indx = idx
                        End If
                    Next
                    ' Setting SelectedIndex raises cboTableName_SelectedIndexChanged, which
                    ' reloads the column list for that table.
                    cboTableName.SelectedIndex = indx
                End If
            End If
        End Set
    End Property

    Public Property IsTested() As Boolean
        Get
            Return mIsTested
        End Get
        Set(ByVal Value As Boolean)
            mIsTested = Value
        End Set
    End Property

#End Region
#Region "Methods"
    ''' <summary>
    ''' Calls the service only when mReportUtils has no cached tables. Load and Initialize both call
    ''' this, so the second call finds the cache filled and does nothing.
    ''' </summary>
    Private Sub LoadTables()
        If mReportUtils.Tables Is Nothing OrElse mReportUtils.Tables.Count = 0 Then
            mTables = New ArrayList
            Dim xmlBuffer As String = ServiceInstance.SystemServices.GetTables(mReportUtils.ReportType)
            Dim xmlTrans As New DataAccess.Translator
            xmlTrans.fromXML(xmlBuffer, mTables)
            ' Caches the list on the shared object, which is what stops later calls from fetching
            ' again.
            mReportUtils.Tables = mTables
            xmlTrans = Nothing
            ' A fresh BindingContext gives the combo its own currency position, so it does not
            ' share a selection with other controls bound to the same list.
            cboTableName.BindingContext = New BindingContext
            cboTableName.DataSource = mTables
        End If
    End Sub

    ''' <summary>
    ''' Items are added in this order, so index 0 is Equal To, which Load and ResetControlValues
    ''' select by index. Load is the only caller; another call would add the captions twice.
    ''' </summary>
    Private Sub LoadOperatorTypes()
        cboOperator.Items.Add(OperatorTypeEqualTo)
        cboOperator.Items.Add(OperatorTypeNotEqualTo)
        cboOperator.Items.Add(OperatorTypeGreaterThan)
        cboOperator.Items.Add(OperatorTypeGreaterThanOrEqualTo)
        cboOperator.Items.Add(OperatorTypeLessThan)
        cboOperator.Items.Add(OperatorTypeLessThanOrEqualTo)
        cboOperator.Items.Add(OperatorTypeLike)
        cboOperator.Items.Add(OperatorTypeBetween)
    End Sub

    ''' <summary>
    ''' Builds a tooltip of the form type(length), for example varchar(20), clears both value
    ''' editors and sets a mask sized from the column metadata. A data type not listed below leaves
    ''' the previous mask in place.
    ''' </summary>
    Private Sub SetMaskForValue(ByVal columnDataType As String, ByVal columnLength As Integer, ByVal precision As Integer, ByVal scale As Integer)
        Dim strInputMask As String = ""
        Dim strMask As New StringBuilder
        strMask.Append(columnDataType)
        strMask.Append("(")
        strMask.Append(columnLength)
        strMask.Append(")")
        ' Clearing first means a value typed under the old column's mask never carries over to the
        ' new column.
        umeValue1.Text = ""
        umeValue2.Text = ""
        ttInfo.SetToolTip(umeValue1, strMask.ToString)
        ttInfo.SetToolTip(umeValue2, strMask.ToString)

        Select Case columnDataType
            Case DataTypeBigInt
                umeValue1.InputMask = strInputMask.PadRight(columnLength, NumericMask)
                umeValue2.InputMask = strInputMask.PadRight(columnLength, NumericMask)
            Case DataTypeVarChar
                umeValue1.InputMask = strInputMask.PadRight(columnLength, CharacterMask)
                umeValue2.InputMask = strInputMask.PadRight(columnLength, CharacterMask)
            Case DataTypeNVarChar
                umeValue1.InputMask = strInputMask.PadRight(columnLength, CharacterMask)
                umeValue2.InputMask = strInputMask.PadRight(columnLength, CharacterMask)
            ' With scale 0 the mask is length digits. Otherwise the whole-number part is precision
            ' minus scale: precision 8 and scale 2 give 999999.99.
            Case DataTypeNumeric, DataTypeDecimal
                If scale = 0 Then
                    umeValue1.InputMask = strInputMask.PadRight(columnLength, NumericMask)
                    umeValue2.InputMask = strInputMask.PadRight(columnLength, NumericMask)
                Else
                    umeValue1.InputMask = strInputMask.PadRight(precision - scale, NumericMask) & "." & strInputMask.PadRight(scale, NumericMask)
                    umeValue2.InputMask = strInputMask.PadRight(precision - scale, NumericMask) & "." & strInputMask.PadRight(scale, NumericMask)
                End If
            Case DataTypeFloat
                umeValue1.InputMask = strInputMask.PadRight(columnLength, NumericMask)
                umeValue2.InputMask = strInputMask.PadRight(columnLength, NumericMask)
            ' Dates always use the fixed date pattern, whatever the column length.
            Case DataTypeDate
                umeValue1.InputMask = DateMask
                umeValue2.InputMask = DateMask
            Case DataTypeText
                umeValue1.InputMask = strInputMask.PadRight(columnLength, CharacterMask)
                umeValue2.InputMask = strInputMask.PadRight(columnLength, CharacterMask)
            Case DataTypeInt
                umeValue1.InputMask = strInputMask.PadRight(columnLength, NumericMask)
                umeValue2.InputMask = strInputMask.PadRight(columnLength, NumericMask)
            Case DataTypeChar
                umeValue1.InputMask = strInputMask.PadRight(columnLength, CharacterMask)
                umeValue2.InputMask = strInputMask.PadRight(columnLength, CharacterMask)
        End Select
    End Sub

    ''' <summary>
    ''' Checks that the value editors are filled and throws FormVerificationException carrying every
    ''' broken rule, so btnAddCondition stops before BuildQuery runs.
    ''' </summary>
    Private Sub Verify()

        mBrokenRules.Clear()
        Dim ctrlTag As String

        ' Slashes are stripped first so that an untouched date mask, which still shows its
        ' separators, counts as blank.
        If umeValue1.Text.Replace("/", "").Trim.Length = 0 Then
            ctrlTag = CStr(umeValue1.Tag)
            mBrokenRules.Add(Rule.LevelTypeEnum.vFatal, mResourceManager.GetString(10353D), "", ctrlTag)
        End If

        ' The second value is only required while umeValue2 is visible.
        If umeValue2.Text.Replace("/", "").Trim.Length = 0 And umeValue2.Visible = True Then
            ctrlTag = CStr(umeValue2.Tag)
            mBrokenRules.Add(Rule.LevelTypeEnum.vFatal, "Second value cannot be blank if the 'Between' operator has been chosen.", "", ctrlTag)
        End If

        If mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(mBrokenRules)
        End If

    End Sub

    ''' <summary>
    ''' Appends one condition of the form Table.Column operator value. For example, table ORDERS,
    ''' int column QTY, Greater Than and 5 give ORDERS.QTY &gt; 5; a varchar column NAME with
    ''' Between, A and M gives ORDERS.NAME between 'A' AND 'M'; with Like the first Select adds
    ''' nothing, so the result is ORDERS.NAME like 'ab%'.
    ''' </summary>
    Private Sub BuildQuery()
        Dim syntax As Utilities.ColumnInfo
        ' lstFieldName.SelectedIndex is a valid index into mColumnInfoItems because that
        ' collection is the list's DataSource.
        syntax = mColumnInfoItems.Item(lstFieldName.SelectedIndex)
        Dim strFilter As New StringBuilder

        If txtFilter.Text.Trim.Length > 0 Then strFilter.Append(" ")    'added space for Checking if Filter exist if there's a condition appended

        strFilter.Append(txtFilter.Text)
        strFilter.Append(cboTableName.Text)
        strFilter.Append(".")
        strFilter.Append(lstFieldName.Text)

        Dim IsDataTypeCharOrString As Boolean

        Select Case cboOperator.Text
            Case OperatorTypeEqualTo
                strFilter.Append(" = ")
            Case OperatorTypeNotEqualTo
                strFilter.Append(" <> ")
            Case OperatorTypeGreaterThan
                strFilter.Append(" > ")
            Case OperatorTypeGreaterThanOrEqualTo
                strFilter.Append(" >= ")
            Case OperatorTypeLessThan
                strFilter.Append(" < ")
            Case OperatorTypeLessThanOrEqualTo
                strFilter.Append(" <= ")
            Case OperatorTypeBetween
                strFilter.Append(" between ")
        End Select

        ' Datetime values are quoted like strings, while the numeric types stay unquoted.
        Select Case syntax.ColumnDataType
            Case DataTypeVarChar
                IsDataTypeCharOrString = True
            Case DataTypeNVarChar
                IsDataTypeCharOrString = True
            Case DataTypeText
                IsDataTypeCharOrString = True
            Case DataTypeChar
                IsDataTypeCharOrString = True
            Case DataTypeDate
                IsDataTypeCharOrString = True
        End Select

        ' For Like, the value is followed by a percent sign, which makes it a prefix match.
        If cboOperator.Text <> OperatorTypeBetween Then

            If cboOperator.Text = OperatorTypeLike Then
                strFilter.Append(" like ")
            End If

            If IsDataTypeCharOrString Then
                strFilter.Append("'")
            End If
            strFilter.Append(umeValue1.Text.Trim)
            If cboOperator.Text = OperatorTypeLike Then
                strFilter.Append("%")
            End If
            If IsDataTypeCharOrString Then
                strFilter.Append("'")
            End If

        Else
            If IsDataTypeCharOrString Then
                strFilter.Append("'")
            End If
            strFilter.Append(umeValue1.Text.Trim)
            If IsDataTypeCharOrString Then
                strFilter.Append("'")
            End If
            strFilter.Append(" AND ")
            If IsDataTypeCharOrString Then
                strFilter.Append("'")
            End If
            strFilter.Append(umeValue2.Text.Trim)
            If IsDataTypeCharOrString Then
                strFilter.Append("'")
            End If

        End If

        ' Assigning the text raises txtFilter_TextChanged, which clears mIsTested and copies the
        ' text into FilterSelected.
        txtFilter.Text = strFilter.ToString

    End Sub

    ''' <summary>
    ''' Selecting index 0 also raises cboOperator_SelectedIndexChanged, which hides grpBetween as
    ''' well.
    ''' </summary>
    Private Sub ResetControlValues()
        cboOperator.SelectedIndex = 0
        grpBetween.Visible = False
    End Sub

    ''' <summary>
    ''' First gathers the tables the filter refers to. It turns every space-padded and, or, AND or
    ''' OR into a comma, splits on commas and keeps the text before the first dot of each piece. For
    ''' example, A.X = 1 AND B.Y &gt; 2 gives A and B; a piece with no dot adds nothing.
    ''' </summary>
    Public Function Test() As Boolean
        Dim hasFailed As Boolean
        Dim strBuffer As String
        Dim sbSelect As New StringBuilder
        mTableNames = New Hashtable
        mReportUtils.Relations = ""
        Dim strFilter As String
        If txtFilter.Visible Then
            strFilter = txtFilter.Text
            strFilter = strFilter.Replace(" and ", ",")
            strFilter = strFilter.Replace(" or ", ",")
            strFilter = strFilter.Replace(" AND ", ",")
            strFilter = strFilter.Replace(" OR ", ",")
            Dim taab() As String = strFilter.Split(","c)
            Dim idxx As Integer
            Dim strTableName As String
            For idxx = 0 To taab.Length - 1
                If taab(idxx).IndexOf(".") >= 0 Then
                    strTableName = taab(idxx).Substring(0, taab(idxx).IndexOf("."))
                    If Not mTableNames.ContainsKey(strTableName.Trim) Then
                        mTableNames.Add(strTableName.Trim, strTableName.Trim)
                    End If
                End If
            Next
        End If
        ' When the filter names no table, or there is no visible filter, the combo's table is
        ' used.
        If mTableNames.Count = 0 Then
            mTableNames.Add(cboTableName.Text, cboTableName.Text)
        End If

        ' With several tables, the key table is added and every table is listed in a
        ' comma-separated from clause; the join predicates are added further down.
        If txtFilter.Visible And txtFilter.Text.Trim.Length > 0 Then
            If mTableNames.Count > 1 Then
                sbSelect.Append("select * from ")
                Dim szParam As Object
                Dim indy As Int16 = 0
                Dim strSelect As String
                If Not mTableNames.Contains(mReportUtils.KeyTable) Then
                    mTableNames.Add(mReportUtils.KeyTable, mReportUtils.KeyTable)
                End If
                For Each szParam In mTableNames.Keys
                    'we replaced foodinstrument table with having a workaround view name of v_foodinstrument
                    'and at the same time we cannot avoid using this table name because it is used in other
                    'reports (LIDS,WindshieldSurvey, etc..) with a table name of foodinstrument
                    If szParam.ToString = "FOODINSTRUMENT" Then
                        sbSelect.Append("V_FOODINSTRUMENT FOODINSTRUMENT")
                    Else
                        sbSelect.Append(szParam.ToString)
                    End If
                    sbSelect.Append(",")
                    indy = indy + 1
                Next
                ' Removes the trailing comma left by the loop.
                strSelect = sbSelect.ToString
                sbSelect = New StringBuilder
                sbSelect.Append(strSelect.Substring(0, strSelect.Length - 1))

            ElseIf mTableNames.Count = 1 Then
                Dim szParam As Object
                For Each szParam In mTableNames.Keys
                    'we replaced foodinstrument table with having a workaround view name of v_foodinstrument
                    'and at the same time we cannot avoid using this table name because it is used in other
                    'reports (LIDS,WindshieldSurvey, etc..) with a table name of foodinstrument
                    If szParam.ToString = "FOODINSTRUMENT" Then
                        sbSelect.Append("select * from V_FOODINSTRUMENT FOODINSTRUMENT")
                    Else
                        sbSelect.Append("select * from " & szParam.ToString.Trim)
                    End If
                Next
            End If

        Else
            ' With no filter text, the query reads the whole selected table.
            sbSelect.Append("select * from " & cboTableName.Text)
            mTableNames(cboTableName.Text) = cboTableName.Text
        End If
        Dim xmlTrans As New DataAccess.Translator
        Dim strWhereClause As New StringBuilder
        ' The where clause is the filter text plus, for each table other than the key table, a
        ' join on the column named by ReportType. For example, key table K, report type RT and
        ' tables K and B give the filter followed by and K.RT=B.RT.
        If txtFilter.Visible And txtFilter.Text.Trim.Length > 0 Then
            sbSelect.Append(" ")
            sbSelect.Append("where ")
            strWhereClause.Append(txtFilter.Text)
            If mTableNames.Count > 1 Then
                Dim szParam As Object
                For Each szParam In mTableNames.Keys
                    If szParam.ToString.Trim <> mReportUtils.KeyTable.Trim Then
                        strWhereClause.Append(" and ")
                        strWhereClause.Append(mReportUtils.KeyTable.Trim & "." & mReportUtils.ReportType & "=" & szParam.ToString & "." & mReportUtils.ReportType)
                    End If
                Next
            End If
        End If
        sbSelect.Append(strWhereClause.ToString)
        ' The reply is XML. It counts as a failure when the text string appears past its first
        ' character; the failure payload is then read as a message and a success payload as a row
        ' count.
        strBuffer = ServiceInstance.SystemServices.GetReportData(sbSelect.ToString)
        If strBuffer.IndexOf("string") > 0 Then
            hasFailed = True
        End If
        If hasFailed Then
            Dim strTempResult As String = ""
            ' The failure message shows the service's error, then the SQL sent, then ErrorMessage.
            xmlTrans.fromXML(strBuffer, strTempResult)
            Dim sbMessage As New StringBuilder
            sbMessage.Append(strTempResult)
            sbMessage.Append(vbNewLine)
            sbMessage.Append(vbNewLine)
            sbMessage.Append("SQL Statement:")
            sbMessage.Append(vbNewLine)
            sbMessage.Append(sbSelect.ToString)
            sbMessage.Append(vbNewLine)
            sbMessage.Append(vbNewLine)
            sbMessage.Append(ErrorMessage)
            MsgBox(sbMessage.ToString, MsgBoxStyle.Information, Me.ParentForm.Text)
        Else
            Dim numOfRows As Integer
            xmlTrans.fromXML(strBuffer, numOfRows)
            ' Zero rows counts as not tested, so a filter that matches nothing is not accepted.
            If numOfRows = 0 Then
                MsgBox(mResourceManager.GetString(10356D), MsgBoxStyle.Information, Me.ParentForm.Text)
                mIsTested = False
            Else
                MsgBox(mResourceManager.GetString(10355D), MsgBoxStyle.Information, Me.ParentForm.Text)
                mIsTested = True
                ' Relations holds the full where clause, filter plus joins, only after a run that
                ' returned rows; it is emptied at the start of every run.
                mReportUtils.Relations = strWhereClause.ToString
            End If
        End If
        ' mIsTested is set only by the row-count branch above, and this return hands it to the
        ' caller.
        Return mIsTested
    End Function


    ''' <summary>
    ''' Loads the tables, shows grpFilter only when the filter text is not blank, and selects the
    ''' combo entry matching TableSelected, falling back to index 0. When a saved filter exists and
    ''' a table is selected, the saved text is copied into txtFilter first. That assignment raises
    ''' TextChanged and clears mIsTested.
    ''' </summary>
    Public Sub Initialize()
        If mReportUtils.FilterSelected <> "" Then
            LoadTables()
            If mReportUtils.TableSelected <> "" Then
                Dim indx As Integer
                Dim idx As Integer
                For idx = 0 To mTables.Count - 1
                    If mTables.Item(idx) = mReportUtils.TableSelected Then
                        indx = idx
                    End If
                Next
                txtFilter.Text = mReportUtils.FilterSelected
                If txtFilter.Text.Trim.Length = 0 Then
                    grpFilter.Visible = False
                Else
                    grpFilter.Visible = True
                End If
                cboTableName.SelectedIndex = indx
            End If
        Else
            LoadTables()
            If txtFilter.Text.Trim.Length = 0 Then
                grpFilter.Visible = False
            Else
                grpFilter.Visible = True
            End If
            ' Without a stored table the combo keeps whatever selection the data binding gave it.
            If mReportUtils.TableSelected <> "" AndAlso Not mTables Is Nothing Then
                Dim indx As Integer
                Dim idx As Integer
                For idx = 0 To mTables.Count - 1
                    If mTables.Item(idx) = mReportUtils.TableSelected Then
                        indx = idx
                    End If
                Next
                cboTableName.SelectedIndex = indx
            End If
        End If
    End Sub

#End Region
#Region "Event Handlers"

    ''' <summary>
    ''' Sets images, loads tables and operators and restores saved state. AND and OR are enabled
    ''' only when there is already text to join. Any exception goes to the parent form's
    ''' HandleException, so the parent form must be a DRALENIA.BPDS.Windows.Forms.Form.
    ''' </summary>
    Private Sub ctlReportFilter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            PicOne.Image = mResourceManager.GetImage(42D)
            PicTwo.Image = mResourceManager.GetImage(43D)
            PicThree.Image = mResourceManager.GetImage(44D)
            btnAddCondition.Image = mResourceManager.GetImage(45D)
            btnTest.Image = mResourceManager.GetImage(46D)
            picTip.Image = mResourceManager.GetImage(47D)

            lblMessage1.ForeColor = System.Drawing.SystemColors.Highlight

            LoadTables()
            LoadOperatorTypes()
            grpBetween.Visible = False
            ' Runs after LoadOperatorTypes, so selecting index 0 below has operator items to
            ' select.
            Initialize()

            If txtFilter.Text.Trim.Length = 0 Then
                btnAnd.Enabled = False
                btnOr.Enabled = False
            Else
                btnAnd.Enabled = True
                btnOr.Enabled = True
            End If
            cboOperator.SelectedIndex = 0

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Each table change replaces mColumnInfoItems and rebinds the field list to show ColumnName,
    ''' so list positions and metadata stay aligned.
    ''' </summary>
    Private Sub cboTableName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTableName.SelectedIndexChanged

        Me.Cursor = Cursors.WaitCursor

        Try
            If cboTableName.SelectedIndex <> -1 Then 'if some value is selected 
                Dim xmlBuffer As String = ServiceInstance.SystemServices.GetTableFields(mReportUtils.ReportType, cboTableName.Text)
                Dim xmlTrans As New DataAccess.Translator
                mColumnInfoItems = New Utilities.ColumnInfoItems
                ' If fromXML takes this argument ByRef, the parentheses make VB pass a temporary
                ' copy of the reference, so the method can fill the collection but cannot replace
                ' the object bound below.
                xmlTrans.fromXML(xmlBuffer, (mColumnInfoItems))
                lstFieldName.DataSource = mColumnInfoItems
                lstFieldName.DisplayMember = "ColumnName"
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub lstFieldName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFieldName.SelectedIndexChanged

        Me.Cursor = Cursors.WaitCursor

        Try
            ' Skips the mask update when no field is selected, for example while the list is
            ' empty.
            If lstFieldName.SelectedIndices.Count > 0 Then
                SetMaskForValue(mColumnInfoItems(lstFieldName.SelectedIndex).ColumnDataType, mColumnInfoItems(lstFieldName.SelectedIndex).ColumnLength, mColumnInfoItems(lstFieldName.SelectedIndex).Precision, mColumnInfoItems(lstFieldName.SelectedIndex).Scale)
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' The second value group is shown only for Between.
    ''' </summary>
    Private Sub cboOperator_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboOperator.SelectedIndexChanged
        Try
            If cboOperator.SelectedIndex <> -1 Then
                If cboOperator.Text = OperatorTypeBetween Then
                    grpBetween.Visible = True
                Else
                    grpBetween.Visible = False
                End If
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Verify runs first and throws when a value is blank. If a filter already exists, it must end
    ''' in an AND or OR connector before another condition can be appended; otherwise a message is
    ''' shown and nothing changes. After appending, the operator is reset, the filter and table are
    ''' saved to the shared object and the first field is reselected.
    ''' </summary>
    Private Sub btnAddCondition_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddCondition.Click
        Try
            Verify()
            If txtFilter.Text.Trim.Length = 0 Then
                ' do nothing
            Else
                ' The text is trimmed first, so a trailing " AND " from btnAnd is seen as AND.
                Dim right1 As String = Microsoft.VisualBasic.Right(txtFilter.Text.Trim, 3)
                Dim right2 As String = Microsoft.VisualBasic.Right(txtFilter.Text.Trim, 2)
                If Not right1 = ANDCaption And Not right2 = ORCaption Then
                    MsgBox(mResourceManager.GetString(10354D), MsgBoxStyle.Information, Me.ParentForm.Text)
                    Exit Sub
                End If

            End If

            grpFilter.Visible = True
            BuildQuery()
            btnAnd.Enabled = True
            btnOr.Enabled = True
            ResetControlValues()
            mReportUtils.FilterSelected = txtFilter.Text
            mReportUtils.TableSelected = cboTableName.Text
            If lstFieldName.Items.Count > 0 Then
                ' Reselecting the first field runs the field handler, which can reset the mask and
                ' clear both value editors for the next condition.
                lstFieldName.SetSelected(0, True)
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Empties the filter and the relations, and hides the filter group. Test builds a new
    ''' mTableNames at its start, so the Nothing set here lasts only until the next test or read of
    ''' ReportUtils.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Try
            txtFilter.Text = ""
            mReportUtils.Relations = ""
            grpFilter.Visible = False
            mReportUtils.FilterSelected = txtFilter.Text
            mTableNames = Nothing 'Required - For Test Button's TableCheck...
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Refuses when there is no filter or when the filter already ends in a connector, then appends
    ''' " AND ", which raises TextChanged and clears mIsTested.
    ''' </summary>
    Private Sub btnAnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnd.Click
        Try
            ' Right returns the whole string when it is shorter than the requested count, so short
            ' filters are compared whole.
            Dim right1 As String = Microsoft.VisualBasic.Right(txtFilter.Text.Trim, 3)
            Dim right2 As String = Microsoft.VisualBasic.Right(txtFilter.Text.Trim, 2)

            If txtFilter.Text.Trim.Length = 0 Then
                MsgBox(mResourceManager.GetString(10351D), MsgBoxStyle.Information, Me.ParentForm.Text)
                Exit Sub
            End If

            ' AND/OR
            If right1 = ANDCaption Or right2 = ORCaption Then
                MsgBox(mResourceManager.GetString(10350D), MsgBoxStyle.Information, Me.ParentForm.Text)
                Exit Sub
            End If
            txtFilter.Text = txtFilter.Text & " AND "
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Same checks as btnAnd_Click, with its own empty-filter message, but appends " OR ".
    ''' </summary>
    Private Sub btnOr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOr.Click
        Try
            Dim right1 As String = Microsoft.VisualBasic.Right(txtFilter.Text.Trim, 3)
            Dim right2 As String = Microsoft.VisualBasic.Right(txtFilter.Text.Trim, 2)

            If txtFilter.Text.Trim.Length = 0 Then
                MsgBox(mResourceManager.GetString(10352D), MsgBoxStyle.Information, Me.ParentForm.Text)
                Exit Sub
            End If

            ' AND/OR
            If right1 = ANDCaption Or right2 = ORCaption Then
                MsgBox(mResourceManager.GetString(10350D), MsgBoxStyle.Information, Me.ParentForm.Text)
                Exit Sub
            End If
            txtFilter.Text = txtFilter.Text & " OR "
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The Boolean result is not used here; Test reports its outcome through message boxes and by
    ''' updating mIsTested and Relations.
    ''' </summary>
    Private Sub btnTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTest.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            Test()
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub txtFilter_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFilter.TextChanged
        ' is tested should be cleared every time filter text is modified
        Try
            ' Also mirrors hand edits into FilterSelected, so the shared object always holds what
            ' is on screen.
            mIsTested = False
            mReportUtils.FilterSelected = txtFilter.Text
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Selecting all on click lets typing replace the masked content instead of inserting into it.
    ''' </summary>
    Private Sub umeValue1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeValue1.Click
        Try
            Me.umeValue1.SelectAll()
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Same select-all behaviour for the second value editor.
    ''' </summary>
    Private Sub umeValue2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeValue2.Click
        Try
            Me.umeValue2.SelectAll()
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub
#End Region

End Class
