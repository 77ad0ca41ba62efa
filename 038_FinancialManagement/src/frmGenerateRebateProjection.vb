' Collects the parameters for a rebate projection worksheet report: a redemption month, a base
' food category and a supplier. On load it fills three combo boxes, with months computed back from
' today, categories from local reference data and suppliers from XML returned by the financial
' services agent. OK runs Verify, which throws a FormVerificationException listing each empty
' required field, and sets DialogResult to OK only when nothing is missing. The caller then reads
' the read-only properties, which recompute their values from the current combo selections on
' every read. Cancel disposes the form.
#Region "Imports..."

Imports WIC.Common
Imports WIC.FinancialManagement
Imports WIC.LocalCache
Imports WIC.FoodInstruments
Imports WIC.FoodInstruments.Mapping
Imports WIC.ServiceAgents

#End Region

Public Class frmGenerateRebateProjection

#Region "Constants..."
    Private Const Title As String = "Generate Rebate Projection Worksheet Report"
#End Region

#Region "Member Variables..."
    Private mRedemptionMonth As String
    Private mBaseFoodCategoryId As String
    Private mSupplierId As Integer
    Private mBaseFoodCategoryDesc As String
    Private mResourceManager As ResourceManager
    Private mCategories As New BaseFoodCategories
    Private mCategory As BaseFoodCategory
#End Region

    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#Region "Methods..."
    ''' <summary>
    ''' Adds 13 entries in "MM/yyyy" form, the current month first and then each of the 12 months
    ''' before it, stepping back one month per pass. For example, month 3 is padded to "03".
    ''' </summary>
    Private Sub LoadMonthOf()
        Dim monthsBackDateDate As Date
        Dim monthofIter As Integer

        monthsBackDateDate = Today.Date
        For monthofIter = 0 To 12
            Me.cboMonthOf.Items.Add(monthsBackDateDate.Month.ToString.PadLeft(2, "0"c) & "/" & monthsBackDateDate.Year.ToString)
            monthsBackDateDate = monthsBackDateDate.AddMonths(-1)
        Next
    End Sub
    Private Sub LoadCommodity()
        Dim reference As LocalReferenceData = New LocalReferenceData
        ' Fills mCategories in place using the category mappings. BaseFoodCategoryDesc later
        ' searches this same collection, so it must stay the combo's data source.
        reference.GetData(LocalReferenceData.TableEnum.BaseFoodCategory, BaseFoodCategoryMapping.GetMappings, Me.mCategories, Nothing, False)
        If Me.mCategories.Count > 0 Then
            Me.mCategories.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            With Me.cboCommodity
                ' A fresh BindingContext gives each combo its own position tracking for its data
                ' source.
                .BindingContext = New BindingContext
                .DataSource = Me.mCategories
                .DisplayMember = "Description"
                .ValueMember = "BaseFoodCategoryId"
                ' Preselects the category whose BaseFoodCategoryId is "A", if the list contains
                ' one.
                .SelectedValue = "A"
            End With
        Else
            ' With no categories the combo is left empty, so Verify reports the category as
            ' missing.
            Me.cboCommodity.DataSource = Nothing
        End If
        reference = Nothing
    End Sub
    Private Sub LoadSupplier()

        Dim RebateSuppliers As New RebateSuppliers
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            With translator
                .fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.GetAllRebateSuppliers, RebateSuppliers)
            End With
            ' If no suppliers come back the combo stays unbound with SelectedIndex -1, and
            ' SupplierId then returns 0.
            If RebateSuppliers.Count > 0 Then
                'Sort collection
                RebateSuppliers.Sort("SupplierName", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                ' Puts the "All" item at index 0 after sorting, so it stays first. SupplierId maps
                ' index 0 to 0.
                RebateSuppliers.Insert(0, "All")

                'set data bindings
                With Me.cboSupplier
                    .BindingContext = New BindingContext
                    .DataSource = RebateSuppliers
                    .ValueMember = "SupplierId"
                    .DisplayMember = "SupplierName"
                    .SelectedIndex = 0
                End With

            End If
        Catch ex As Exception
            ' Passes the error up to the Load handler, which reports it through HandleException.
            Throw ex
        Finally
            RebateSuppliers = Nothing
            translator = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' Clears earlier error markers, then adds an error rule for each required combo left empty.
    ''' Message 10122 has the control's label put in its "{Control Label}" slot, and the control's
    ''' Tag is passed along. Supplier is not checked. Any unexpected exception also becomes a rule,
    ''' and the Finally block throws once when any rule exists.
    ''' </summary>
    Private Sub Verify()
        Dim rules As New DRALENIA.BPDS.Rules

        Try
            ClearHalo()

            '-Month of control is empty
            If Me.cboMonthOf.Text.Equals(String.Empty) Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, Me.mResourceManager.GetString(CType(10122, Int64)).Replace("{Control Label}", Me.lblMonthOf.Text), "", CType(Me.cboMonthOf.Tag, String))
            End If

            '-Base Food Category control is empty
            If Me.cboCommodity.Text.Equals(String.Empty) Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, Me.mResourceManager.GetString(CType(10122, Int64)).Replace("{Control Label}", Me.lblCommodity.Text), "", CType(Me.cboCommodity.Tag, String))
            End If

        Catch ex As Exception
            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            If rules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            End If
        End Try

    End Sub
#End Region

#Region "Properties..."
    Public ReadOnly Property RedemptionMonth() As String
        Get
            ' Turns "MM/yyyy" into "yyyyMM". The slash is removed to give "MMyyyy", then the four
            ' year digits are moved ahead of the two month digits. It returns an empty string when
            ' no month is selected.
            mRedemptionMonth = CType(IIf(Me.cboMonthOf.SelectedIndex >= 0, Me.cboMonthOf.Text.Replace("/", String.Empty).Trim, String.Empty), String)
            If Not mRedemptionMonth = String.Empty Then
                mRedemptionMonth = mRedemptionMonth.Substring(2, 4) & mRedemptionMonth.Substring(0, 2)
            End If

            Return mRedemptionMonth
        End Get

    End Property 'RedemptionMonth
    Public ReadOnly Property BaseFoodCategoryId() As String
        Get
            ' SelectedValue holds the BaseFoodCategoryId because of the ValueMember binding. It
            ' returns an empty string when nothing is selected.
            mBaseFoodCategoryId = CType(IIf(Me.cboCommodity.SelectedIndex >= 0, Me.cboCommodity.SelectedValue, String.Empty), String)

            Return mBaseFoodCategoryId
        End Get

    End Property 'BaseFoodCategoryId
    Public ReadOnly Property SupplierId() As Integer
        Get
            ' Testing for greater than 0 makes both no selection (-1) and the "All" row (0) return
            ' 0.
            If Me.cboSupplier.SelectedIndex > 0 Then
                mSupplierId = CType(Me.cboSupplier.SelectedValue, Integer)
            Else
                mSupplierId = 0
            End If

            Return mSupplierId
        End Get
    End Property
    Public ReadOnly Property BaseFoodCategoryDesc() As String
        Get
            mBaseFoodCategoryDesc = ""
            If Me.cboCommodity.SelectedIndex >= 0 Then
                ' Does a linear search of mCategories, with the mCategory field as the loop
                ' variable. It takes the first matching id and returns "" if none matches.
                For Each mCategory In Me.mCategories
                    If Me.cboCommodity.SelectedValue = mCategory.BaseFoodCategoryId Then
                        mBaseFoodCategoryDesc = mCategory.Description
                        Exit For
                    End If
                Next
            End If

            Return mBaseFoodCategoryDesc
        End Get

    End Property 'BaseFoodCategoryDesc
#End Region

#Region "Event handlers..."

    Private Sub frmGenerateRebateProjection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Me.HelpProvider1.HelpNamespace = WIC.Common.HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.FinancialManagement, HelpIntegration.MainExecutableModeEnum.Normal)

        Try
            Me.Text = Title
            'Create a resource manager object
            Me.mResourceManager = New ResourceManager

            Me.Icon = Me.mResourceManager.GetIcon(CType(4126, Int64))

            'Load Month Of dropdown
            Me.LoadMonthOf()

            'Load Commodity Dropdown
            Me.LoadCommodity()

            'Load Supplier Dropdown
            Me.LoadSupplier()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Verify throws when input is missing, so the form stays open and HandleException
            ' shows the listed errors.
            Verify()

            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Closes the form by disposing it, without setting DialogResult to OK.
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

End Class
