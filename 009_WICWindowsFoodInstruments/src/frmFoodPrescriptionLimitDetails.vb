' Builds a details window explaining where a food item's prescription limits come from and what
' values each limit source holds. The constructor stores the food item and calculator, looks up
' the category name and the milk substitution descriptions, then parses the limit description into
' mKey, mKeyX, mRiskFactor and HasFPIII. On Load, the grid columns are formatted, rows are added
' from risk factor associations, food item limits and base category limits filtered by those keys,
' and the summary sentence is written last because it reads mBaseLimit, which LoadBFL sets.
Imports Wic.FoodInstruments
Imports Wic.Common
Imports Wic.Utilities
Imports Wic.Windows.Common
Imports Wic.ServiceAgents
Imports Wic.LocalCache
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class frmFoodPrescriptionLimitDetails
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Variables and Constants"

    ''' <summary>
    ''' Column names used both as cell indexers and in SetupGrid's Select Case, so each value must
    ''' equal the Name of a column in dgv or the cell lookup fails.
    ''' </summary>
    Private Class dgvCols
        Public Shared Desc As String = "Desc"
        Public Shared InitialQty As String = "InitialQty"
        Public Shared MinQty As String = "MinQty"
        Public Shared MaxQty As String = "MaxQty"
        Public Shared MaxRX As String = "MaxRX"
        Public Shared MaxFPIII As String = "MaxFPIII"
        Public Shared MaxQtyOnCheck As String = "MaxQtyOnCheck"
        Public Shared IncrementQty As String = "IncrementQty"
        Public Shared RetailPkgQty As String = "RetailPkgQty"
        Public Shared Distribution As String = "Distribution"
        Public Shared IsActive As String = "IsActive"
        Public Shared CREATEUSERID As String = "CREATEUSERID"
        Public Shared CREATEDTTM As String = "CREATEDTTM"
        Public Shared MODIFYUSERID As String = "MODIFYUSERID"
        Public Shared MODIFYDTTM As String = "MODIFYDTTM"
        Public Shared C2Key As String = "C2Key"
    End Class

    Private mFoodItem As FoodItem
    Private mRiskFactor As String
    Private mCalcInput As CalculatorInputData
    ''' <summary>
    ''' Key prefix cut from the limit description; with "FX11-R3-10-MSMILKBY" it becomes "FX1", the
    ''' text before the first hyphen minus its last character.
    ''' </summary>
    Private mKey As String
    ''' <summary>
    ''' mKey with its last character replaced by "X" ("FX1" gives "FXX"); the grid filters accept
    ''' either form.
    ''' </summary>
    Private mKeyX As String
    Private mCategory As String
    ''' <summary>
    ''' Milk substitution type id to description, filled once in the constructor and read when
    ''' building the description labels.
    ''' </summary>
    Private mdicMilkSTypes As New Dictionary(Of String, String)
    Private mRiskFactorReferences As Wic.Participant.RiskFactorReferences
    Private mIcon As System.Drawing.Icon
    ''' <summary>
    ''' Set when the limit source part of the description starts with "3"; it switches mBaseLimit to
    ''' MaxFPIII and adds the FPIII note.
    ''' </summary>
    Private HasFPIII As Boolean = False
    Private mCalculator As FoodItemCalculator2
    Private mUomDesc As String
    ''' <summary>
    ''' Stays 0 unless LoadBFL finds a matching base limit row.
    ''' </summary>
    Private mBaseLimit As Decimal
#End Region

#Region "Construction"

    Public Sub New(ByVal icon As System.Drawing.Icon, ByVal desc As String, ByVal foodItem As FoodItem, ByVal calcInput As CalculatorInputData, ByVal riskFactorReferences As Wic.Participant.RiskFactorReferences, ByVal fic As FoodItemCalculator2, ByVal UomDesc As String)


        InitializeComponent()
        mFoodItem = foodItem
        mCalcInput = calcInput
        mIcon = icon
        mCalculator = fic
        ' The unit description is cleaned once here so every later UomDescByQty call works from
        ' the same text.
        mUomDesc = UomConverter.CleanUpUoMDescriptions(UomDesc)

        Dim localdata As New LocalReferenceData

        Dim baseFoodCategories As Wic.FoodInstruments.BaseFoodCategories

        baseFoodCategories = New Wic.FoodInstruments.BaseFoodCategories()

        ' Fills baseFoodCategories from the local reference cache; if no entry matches the item's
        ' category, mCategory stays Nothing and prints as empty text.
        localdata.GetData(LocalCache.LocalReferenceData.TableEnum.BaseFoodCategory, Wic.FoodInstruments.Mapping.BaseFoodCategoryMapping.GetMappings, baseFoodCategories, Nothing, False)

        mRiskFactorReferences = riskFactorReferences
        ' Scanning from the end means that if several entries share the id, the one nearest the
        ' end of the list supplies the description.
        For i As Integer = baseFoodCategories.Count - 1 To 0 Step -1
            If baseFoodCategories(i).BaseFoodCategoryId = mFoodItem.BaseFoodCategoryId Then
                mCategory = baseFoodCategories(i).Description
                Exit For
            End If
        Next
        Dim xmlMilkS As String = Wic.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetAllMilkSubstitutionTypes
        Dim mstypes As New Wic.FoodInstruments.MilkSubstitutionTypes
        Dim trans As New DataAccess.Translator

        ' The service returns XML, which the translator loads into the typed collection.
        trans.fromXML(xmlMilkS, mstypes)
        trans = Nothing

        For Each mstype As MilkSubstitutionType In mstypes

            ' Dictionary.Add throws if the service returns two types with the same id, and that
            ' exception leaves the constructor.
            mdicMilkSTypes.Add((mstype.MilkSubstitutionTypeId), (mstype.Description))

        Next

        ' Must run after mCategory and mdicMilkSTypes are filled, since both labels it writes read
        ' them.
        ParseLimitDescBuildDescription(desc)

    End Sub

    Private Sub frmFoodPrescriptionLimitDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' An exception from any step goes to HandleException with the form caption; rows added
        ' before the failure stay in the grid.
        Try
            Me.Icon = mIcon
            SetupGrid()
            LoadGrid()
            ' Runs after LoadGrid because the category limit sentence reads mBaseLimit, which
            ' LoadBFL sets.
            AddBaseLimitSentence()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub
    
    Private Sub AddBaseLimitSentence()

        Dim textoutofit As String = ""
        ' UomDescByQty picks the unit wording for the quantity; a MaxQty of 2.5 prints as "2.5"
        ' followed by that unit text.
        textoutofit = "The Food Limit for this item is " & mCalculator.MaxQty.ToString("0.##") & " " & UomConverter.UomDescByQty(mUomDesc, mCalculator.MaxQty) & ".  "
        If mCalculator.MaxQty = 0 Then
            textoutofit = textoutofit & "This Item requires a Special Prescription because of it's Maximum Quantity of 0.  "
        End If

        ' The special prescription sentence appears only when MaxRX is strictly greater, so an
        ' equal or lower MaxRX adds nothing.
        If mCalculator.MaxRX > mCalculator.MaxQty Then
            textoutofit = textoutofit & "With a Special Prescription it increases to " & mCalculator.MaxRX.ToString("0.##") & " " & UomConverter.UomDescByQty(mUomDesc, mCalculator.MaxRX) & ".  "
        End If


        textoutofit = textoutofit & vbNewLine & vbNewLine
        textoutofit = textoutofit & "The limit for all items in this category is " & mBaseLimit.ToString("0.##")
        ' The recommended unit comes from the food item itself, not from the cleaned mUomDesc used
        ' above.
        textoutofit = textoutofit & ".  The recommended unit of measure for this category is " & mFoodItem.GetRecommendedBaseUom(True) & "."
        textoutofit = textoutofit & vbNewLine & vbNewLine
        lblLimits.Text = textoutofit

    End Sub

    Private Sub ParseLimitDescBuildDescription(ByVal desc As String)

        Dim ft As String
        Dim limitKey As String
        Dim origDesc As String

        Dim textout As String = ""
        textout = textout & mFoodItem.FoodItemId & " - " & mFoodItem.Description & vbNewLine
        textout = textout & "Base Food Category: " & mCategory & vbNewLine
        If mFoodItem.MilkSubstitutionType <> "" Then
            ' Item throws KeyNotFoundException if the item's type id is not among the service's
            ' types.
            textout = textout & "MilkSubstitutionType " & mdicMilkSTypes.Item(mFoodItem.MilkSubstitutionType) & vbNewLine
        End If
        ' Formula items show their yield and all other items show container formulation units,
        ' matching the CFU and FY conversions explained below.
        If mFoodItem.BaseFoodCategoryId <> Enums.BaseFoodCategory.Formula Then
            textout = textout & "Container Formulation Units: " & mFoodItem.ContainerUnitOfMeasureQuantity & vbNewLine
        End If
        If mFoodItem.BaseFoodCategoryId = Enums.BaseFoodCategory.Formula Then
            textout = textout & "Formula Yield: " & mFoodItem.FormulaYield & vbNewLine
        End If
        textout = textout & vbNewLine & vbNewLine
        lblFoodDescription.Text = textout

        ' With no description only the food label is written; the keys and mRiskFactor stay unset,
        ' so the grid filters are built with empty key text.
        If desc = "" Then
            Exit Sub
        End If
        textout = ""

        'here we have either FX11-R3-10-MSMILKBY or F3MILLK:S1-R3-10-MS-CFU.
        ' or B-R3-10-MS-CFU
        'we need to get the FoodItemLimitKey from this out.
        mKey = desc.Substring(0, desc.IndexOf("-"))
        ' Requires at least one character before the first hyphen; a description with no hyphen or
        ' a leading hyphen makes Substring throw from the constructor.
        mKey = mKey.Substring(0, mKey.Length - 1)
        mKeyX = If(mKey.Length > 0, (mKey.Substring(0, mKey.Length - 1)) & "X", mKey)
        ' Skips the dropped character and the hyphen: for "FX11-R3-10-MSMILKBY", mKey "FX1" has
        ' length 3, so ft starts at index 5 and is "R3-10-MSMILKBY".
        ft = desc.Substring(mKey.Length + 2)
        ' A leading "3" marks Food Package III and is removed so the next character is the source
        ' letter, e.g. "3R:ABC" becomes "R:ABC".
        If ft.StartsWith("3") Then
            ft = ft.Substring(1)
            HasFPIII = True
        End If

        origDesc = ""
        ' Text after the colon is the risk factor for R sources or the milk substitution type id
        ' for B sources; ft keeps only the part before it.
        If ft.Contains(":") Then
            origDesc = ft.Substring(ft.IndexOf(":") + 1)
            ft = ft.Substring(0, ft.IndexOf(":"))
        End If

        limitKey = ft.Substring(0, 1)


        ' R, F and B are listed in the order the text describes them as overriding one another;
        ' any other letter adds no origin sentence.
        Select Case limitKey
            Case "R"

                textout = textout & "Limit Values came from the Riskfactor Association for " & origDesc & ", which override all other values.  "
                mRiskFactor = origDesc

            Case "F"

                textout = textout & "Limit Values came from the Food Limit record, which overrides the base values.  "

            Case "B"

                textout = textout & "Limit Values came from the Base Category Limit record.  "
                ' These are substring tests on ft, so MS is checked first and CFU inside it,
                ' because one description can carry both markers, as in "B-R3-10-MS-CFU".
                If ft.Contains("MS") Then

                    ' origDesc must be a key in mdicMilkSTypes or Item throws.
                    textout = textout & "Base Category Values were converted to Food Item values using the Milk Substitution for type " & mdicMilkSTypes.Item(origDesc) & ".  "
                    If ft.Contains("CFU") Then
                        textout = textout & "Values were then divided by the Containter Formulation Units value (" & mFoodItem.ContainerUnitOfMeasureQuantity & ").  "
                    End If
                ElseIf ft.Contains("CFU") Then
                    textout = textout & "Base Category Values were divided by the Containter Formulation Units value (" & mFoodItem.ContainerUnitOfMeasureQuantity & ").  "
                ElseIf ft.Contains("FY") Then
                    textout = textout & "Base Category Values were divided by the Formula Yield value (" & mFoodItem.FormulaYield & ").  "
                Else
                    textout = textout & "Base Category and Food Item were in the same unit of measure so no conversion was neccessary. "
                End If

        End Select

        ' Added after any source sentence, so with an unknown letter the label holds only this
        ' note.
        If HasFPIII Then
            textout = textout & vbNewLine & vbNewLine & "Food Package III was active so Max FPIII value overrides the Max Quantity."
        End If

        lblLimitOrigin.Text = textout

    End Sub

    ''' <summary>
    ''' Rows are appended in the same order as the precedence text: risk factor associations, then
    ''' food item limits, then base category limits.
    ''' </summary>
    Private Sub LoadGrid()

        LoadRFA()
        LoadFIL()
        LoadBFL()

    End Sub

    Private Sub LoadFIL()
        Dim fil As dsFoodItemLimits = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodItemLimits(mFoodItem.FoodItemId, "")

        Dim filteredItems As dsFoodItemLimits.FoodItemLimitsDataTable
        Dim vw As DataView
        Dim filter As String
        ' Matches rows whose key is mKey or its X form, e.g. "FX1" or "FXX".
        filter = "CKey='" & mKey & "' OR CKEY='" & mKeyX & "'"
        vw = New DataView(fil.FoodItemLimits, filter, "", DataViewRowState.CurrentRows)
        filteredItems = New dsFoodItemLimits.FoodItemLimitsDataTable
        ' Merging the view's table into a new typed table lets the loop below read typed
        ' FoodItemLimitsRow columns.
        filteredItems.Merge(vw.ToTable)

        Dim dist As New Dictionary(Of String, String)

        For Each distr As dsFoodItemLimits.DistributionsRow In fil.Distributions.Rows
            ' Distribution codes map to descriptions; a duplicate ID makes Add throw.
            dist.Add(distr.ID, distr.Description)
        Next

        For Each fi As dsFoodItemLimits.FoodItemLimitsRow In filteredItems.Rows
            Dim i As Integer = dgv.Rows.Add
            With dgv.Rows(i)
                .Cells(dgvCols.Desc).Value = "Food Item Limit for " & mFoodItem.FoodItemId
                .Cells(dgvCols.IsActive).Value = fi.IsActive
                .Cells(dgvCols.IncrementQty).Value = fi.IncrementQty
                .Cells(dgvCols.InitialQty).Value = fi.InitialQty
                .Cells(dgvCols.MaxFPIII).Value = fi.MaxFPIII
                .Cells(dgvCols.MaxQty).Value = fi.MaxQty
                .Cells(dgvCols.MaxQtyOnCheck).Value = fi.MaxQtyOnCheck
                .Cells(dgvCols.MaxRX).Value = fi.MaxRX
                .Cells(dgvCols.MinQty).Value = fi.MinQty
                .Cells(dgvCols.RetailPkgQty).Value = fi.RetailPkgQty
                ' Codes without a description are shown as the raw code.
                If dist.ContainsKey(fi.Distribution) Then
                    .Cells(dgvCols.Distribution).Value = dist.Item(fi.Distribution)
                Else
                    .Cells(dgvCols.Distribution).Value = fi.Distribution
                End If
            End With

        Next

    End Sub

    Private Sub LoadBFL()

        Dim bfl As dsBASEFOODCATEGORYLIMITS = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetBaseFoodCategoryLimits(mFoodItem.BaseFoodCategoryId)
        Dim filteredItems As dsBASEFOODCATEGORYLIMITS.BASEFOODCATEGORYLIMITSDataTable
        Dim vw As DataView
        Dim filter As String
        ' Base limit keys carry the category id in front, so with mKey "FX1" the filter looks for
        ' the category id followed by "FX1" or "FXX".
        filter = "C2Key='" & mFoodItem.BaseFoodCategoryId & mKey & "' OR C2KEY='" & mFoodItem.BaseFoodCategoryId & mKeyX & "'"
        vw = New DataView(bfl.BASEFOODCATEGORYLIMITS, filter, "", DataViewRowState.CurrentRows)
        filteredItems = New dsBASEFOODCATEGORYLIMITS.BASEFOODCATEGORYLIMITSDataTable
        filteredItems.Merge(vw.ToTable)

        Dim dist As New Dictionary(Of String, String)

        For Each distr As dsBASEFOODCATEGORYLIMITS.DistributionsRow In bfl.Distributions.Rows
            dist.Add(distr.ID, distr.Description)
        Next

        For Each fi As dsBASEFOODCATEGORYLIMITS.BASEFOODCATEGORYLIMITSRow In filteredItems.Rows
            Dim i As Integer = dgv.Rows.Add
            With dgv.Rows(i)
                .Cells(dgvCols.Desc).Value = "Base Limit for " & mCategory
                .Cells(dgvCols.IsActive).Value = fi.IsActive
                .Cells(dgvCols.IncrementQty).Value = fi.IncrementQty
                .Cells(dgvCols.InitialQty).Value = fi.InitialQty
                .Cells(dgvCols.MaxFPIII).Value = fi.MaxFPIII
                .Cells(dgvCols.MaxQty).Value = fi.MaxQty
                .Cells(dgvCols.MaxQtyOnCheck).Value = fi.MaxQtyOnCheck
                .Cells(dgvCols.MaxRX).Value = fi.MaxRX
                .Cells(dgvCols.MinQty).Value = fi.MinQty
                .Cells(dgvCols.RetailPkgQty).Value = fi.RetailPkgQty
                ' save the maxqty
                If HasFPIII Then
                    ' Overwritten for each matching row, so the last filtered row sets the value
                    ' AddBaseLimitSentence prints; with no rows it stays 0.
                    mBaseLimit = fi.MaxFPIII
                Else
                    mBaseLimit = fi.MaxQty
                End If

                If dist.ContainsKey(fi.Distribution) Then
                    .Cells(dgvCols.Distribution).Value = dist.Item(fi.Distribution)
                Else
                    .Cells(dgvCols.Distribution).Value = fi.Distribution
                End If
            End With

        Next

    End Sub

    Private Sub LoadRFA()

        Dim rfa As dsRiskFactorAssociations = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetRiskFactorAssociations(mFoodItem.FoodItemId)
        Dim filteredItems As dsRiskFactorAssociations.RiskFactorAssociationsDataTable
        Dim vw As DataView
        Dim filter As String
        ' Association keys are the limit key, "S" and the risk factor; mRiskFactor is set only for
        ' R sources, so otherwise it concatenates as empty and the filter looks for the key
        ' followed by "S".
        filter = "(CKey='" & mKey & "S" & mRiskFactor & "' OR CKEY='" & mKeyX & "S" & mRiskFactor & "')"
        vw = New DataView(rfa.RiskFactorAssociations, filter, "RiskFactorID", DataViewRowState.CurrentRows)
        filteredItems = New dsRiskFactorAssociations.RiskFactorAssociationsDataTable
        filteredItems.Merge(vw.ToTable)

        Dim dist As New Dictionary(Of String, String)

        For Each distr As dsRiskFactorAssociations.DistributionsRow In rfa.Distributions.Rows
            dist.Add(distr.ID, distr.Description)
        Next

        For Each fi As dsRiskFactorAssociations.RiskFactorAssociationsRow In filteredItems.Rows
            Dim i As Integer = dgv.Rows.Add
            With dgv.Rows(i)
                .Cells(dgvCols.Desc).Value = "Riskfactor Association for " & fi.RiskFactorID
                ' An association row has no active flag and a single MaxQty, so it is shown as
                ' active and its MaxQty fills the MaxQty, MaxFPIII and MaxRX columns.
                .Cells(dgvCols.IsActive).Value = True
                .Cells(dgvCols.IncrementQty).Value = fi.IncrementQty
                .Cells(dgvCols.InitialQty).Value = fi.InitialQty
                .Cells(dgvCols.MaxFPIII).Value = fi.MaxQty
                .Cells(dgvCols.MaxQty).Value = fi.MaxQty
                .Cells(dgvCols.MaxQtyOnCheck).Value = fi.MaxQtyOnCheck
                .Cells(dgvCols.MaxRX).Value = fi.MaxQty
                .Cells(dgvCols.MinQty).Value = fi.MinQty
                .Cells(dgvCols.RetailPkgQty).Value = fi.RetailPkgQty
                If dist.ContainsKey(fi.Distribution) Then
                    .Cells(dgvCols.Distribution).Value = dist.Item(fi.Distribution)
                Else
                    .Cells(dgvCols.Distribution).Value = fi.Distribution
                End If
            End With
        Next
    End Sub


    Private Sub SetupGrid()

        For Each col As DataGridViewColumn In dgv.Columns
            Select Case col.Name
                Case dgvCols.Desc
                    col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                Case dgvCols.Distribution
                    col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                Case dgvCols.IsActive
                    col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' Every column not named above is treated as a decimal shown with "0.##", so 2.50
                ' shows as "2.5" and 3 as "3".
                Case Else
                    col.DefaultCellStyle.Format = "0.##"
                    col.ValueType = GetType(Decimal)
                    col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    col.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            End Select
        Next
        ' Makes Tab leave the grid instead of moving between cells.
        dgv.StandardTab = True

    End Sub
#End Region

End Class
