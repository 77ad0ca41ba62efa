' Converts quantities between a food item's own units and base units using one factor chosen when
' the converter is built, and offers shared helpers that tidy and pluralize unit names and scale
' quantities by participant status. Each constructor fills the item fields and then calls Load,
' which picks a conversion type and factor; for milk substitutions Load also reads a quarts
' conversion factor from local reference data. After that, ConvertFoodItemQtyToBase multiplies by
' the factor and ConvertBaseQtyToFoodItem divides by it, so the two undo each other for the same
' instance.
Option Explicit On
Option Strict On


Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common.Enums
Imports WIC.FoodInstruments.Mapping
Imports WIC.LocalCache
Imports WIC.LocalCache.BusinessRules

Public Class UomConverter

    ''' <summary>
    ''' Set by Load and read by each conversion method to decide how mFactor is applied; the Case
    ''' Else in each method throws for Unknown.
    ''' </summary>
    Private Enum ConversionTypeEnum
        Unknown = 0
        FormulaYield
        CFU
        MilkSubstitution
        Direct
    End Enum
#Region "Private Attributes"
    Private mMilkSubstitutionTypes As New MilkSubstitutionTypes
    Private mFoodInfo As New FoodInfo
    ''' <summary>
    ''' Filled only for milk substitution items, from the single matching reference row, and applied
    ''' on top of mFactor.
    ''' </summary>
    Private mQtsConversionFactor As Decimal
    ''' <summary>
    ''' Multiplier from item units to base units; Load sets it to the formula yield, the container
    ''' quantity or 1, and never leaves it 0.
    ''' </summary>
    Private mFactor As Decimal = 1D
    Private mConversionType As ConversionTypeEnum = ConversionTypeEnum.Unknown
    Private mContainerUnitOfMeasureQuantity As Decimal
    Private mMilkSubstitutionType As String
    Private mFormulaYield As Decimal
    Private mBaseFoodCategoryId As String
    Private mFoodItemId As Integer
#End Region
#Region "Constructor"
    Public Sub New(ByVal foodItem As FoodItem)
        Init(foodItem)
        Load()
    End Sub
    Public Sub New(foodItemID As Integer)
        ' mFoodInfo comes from a field initializer, so it already exists when the constructor body
        ' reaches this line.
        Dim item As FoodItem = mFoodInfo.GetFoodItem(foodItemID)
        If item Is Nothing Then
            Throw New Exception("Unable to load FoodItemID " & foodItemID)
        End If
        Init(item)
        Load()
    End Sub
    ''' <summary>
    ''' Takes the item values directly instead of a FoodItem, so no item lookup happens; Load still
    ''' runs and may query milk substitution data.
    ''' </summary>
    Public Sub New(foodItemID As Integer, baseFoodCategoryId As String, formulaYield As Decimal, containerUnitOfMeasureQuantity As Decimal, MilkSubstitutionType As String)
        mBaseFoodCategoryId = baseFoodCategoryId
        mFormulaYield = formulaYield
        mFoodItemId = foodItemID
        mContainerUnitOfMeasureQuantity = containerUnitOfMeasureQuantity
        mMilkSubstitutionType = MilkSubstitutionType
        Load()
    End Sub
#End Region
#Region " Methods "
    ''' <summary>
    ''' Must run before Load, which reads only these copied fields.
    ''' </summary>
    Private Sub Init(foodItem As FoodItem)
        mBaseFoodCategoryId = foodItem.BaseFoodCategoryId
        mFormulaYield = foodItem.FormulaYield
        mFoodItemId = foodItem.FoodItemId
        mContainerUnitOfMeasureQuantity = foodItem.ContainerUnitOfMeasureQuantity
        mMilkSubstitutionType = foodItem.MilkSubstitutionType
    End Sub
    Private Sub Load()
        ' Formula items use the formula yield, with 0 treated as 1, and never reach the milk
        ' substitution check.
        If mBaseFoodCategoryId = WIC.Common.Enums.BaseFoodCategory.Formula Then
            mFactor = mFormulaYield
            If mFactor = 0 Then
                mFactor = 1
            End If
            mConversionType = ConversionTypeEnum.FormulaYield
        Else
            'we expect a decimal
            If mContainerUnitOfMeasureQuantity = 0 Then
                ' With no container quantity, quantities pass through unchanged, e.g. 3 item units
                ' become 3 base units.
                mFactor = 1
                mConversionType = ConversionTypeEnum.Direct
            Else
                ' E.g. a container quantity of 12 makes 2 item units equal 24 base units.
                mFactor = mContainerUnitOfMeasureQuantity
                mConversionType = ConversionTypeEnum.CFU
            End If
            ' A Nothing type also compares equal to "" in VB and skips this branch; otherwise the
            ' CFU or Direct factor stays and the quarts factor is layered on top.
            If mMilkSubstitutionType <> "" Then
                GetMilkSubstitutionTypes()
                'overrides CFU conversion
                mConversionType = ConversionTypeEnum.MilkSubstitution
            End If
        End If
        'handle anything else
        If mConversionType = ConversionTypeEnum.Unknown Then
            mFactor = 1
        End If
    End Sub
    ''' <summary>
    ''' Same value as ConvertFoodItemQtyToBase(1): the number of base units in one item unit.
    ''' </summary>
    Public Function GetBaseToItemConversionFactor() As Decimal
        Select Case mConversionType
            Case ConversionTypeEnum.CFU, ConversionTypeEnum.FormulaYield, ConversionTypeEnum.Direct
                Return mFactor
            Case ConversionTypeEnum.MilkSubstitution
                Return mFactor * mQtsConversionFactor
            Case Else
                Throw New Exception("Unable to Convert FoodItemID " & mFoodItemId)
        End Select

    End Function

    ''' <summary>
    ''' Divides rather than multiplies, so it undoes ConvertFoodItemQtyToBase; results can be
    ''' fractional, e.g. 30 base units with factor 12 give 2.5.
    ''' </summary>
    Public Function ConvertBaseQtyToFoodItem(baseQty As Decimal) As Decimal
        'use to convert package sizes and Eff qty to fi Qty
        Select Case mConversionType
            Case ConversionTypeEnum.CFU
                If mFactor = 0 Then
                    Throw New Exception("Unable to Convert FoodItemID " & mFoodItemId & "  CFU = 0.")
                End If
                Return baseQty / mFactor
            Case ConversionTypeEnum.Direct
                If mFactor = 0 Then
                    Throw New Exception("Unable to Convert FoodItemID " & mFoodItemId & "  CFU = 0.")
                End If
                Return baseQty / mFactor
            Case ConversionTypeEnum.FormulaYield
                If mFactor = 0 Then
                    Throw New Exception("Unable to Convert FoodItemID " & mFoodItemId & "  Formula Yield = 0.")
                End If
                Return baseQty / mFactor
            Case ConversionTypeEnum.MilkSubstitution
                If mFactor = 0 Then
                    Throw New Exception("Unable to Convert FoodItemID " & mFoodItemId & "  CFU = 0.")
                End If
                ' Checked separately because a quarts factor of 0 from the reference row would
                ' otherwise make the Decimal division below throw.
                If mQtsConversionFactor = 0 Then
                    Throw New Exception("Unable to Convert FoodItemID " & mFoodItemId & "  Milk Substitution value = 0.")
                End If

                ' E.g. base 4, factor 1 and quarts factor 2 give 2 item units, and
                ' ConvertFoodItemQtyToBase(2) returns 4 again.
                Return (baseQty / mFactor) / mQtsConversionFactor
            Case Else
                Throw New Exception("Unable to Convert FoodItemID " & mFoodItemId)
        End Select
    End Function

    ''' <summary>
    ''' Multiplying needs no zero checks; for milk substitution a quarts factor of 0 simply yields
    ''' 0.
    ''' </summary>
    Public Function ConvertFoodItemQtyToBase(fIQty As Decimal) As Decimal
        Select Case mConversionType
            Case ConversionTypeEnum.CFU, ConversionTypeEnum.FormulaYield, ConversionTypeEnum.Direct
                Return fIQty * mFactor
            Case ConversionTypeEnum.MilkSubstitution
                Return (fIQty * mFactor) * mQtsConversionFactor
            Case Else
                Throw New Exception("Unable to convert FoodItemID " & mFoodItemId)
        End Select
    End Function

    ''' <summary>
    ''' Reads the MilkSubstitutionType table, filtered on this item's type, into
    ''' mMilkSubstitutionTypes, then keeps the quarts conversion factor of the one row.
    ''' </summary>
    Private Sub GetMilkSubstitutionTypes()
        Try

            Dim lrd As New LocalReferenceData()
            Dim filter1 As New Filter("milksubstitutiontype", OperatorType.Equal, mMilkSubstitutionType)
            Dim filters As New Filters
            filters.Add(filter1, ComparerType.And)

            lrd.GetData(LocalReferenceData.TableEnum.MilkSubstitutionType, _
                                    WIC.FoodInstruments.Mapping.MilkSubstitutionTypeMapping.GetMappings(), _
                                    mMilkSubstitutionTypes, filters, False)

            ' Zero or several matching rows both throw, so a type must resolve to exactly one row.
            If mMilkSubstitutionTypes.Count <> 1 Then
                Throw New Exception("Unable to load Milk Substitution " & mMilkSubstitutionType)
            End If
            Dim milkSub As MilkSubstitutionType = mMilkSubstitutionTypes(0)
            mQtsConversionFactor = milkSub.QtsConversionFactor
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Upper-cases the input so matching ignores case, and maps singular, plural and dotted
    ''' abbreviations to one lowercase singular word, e.g. "Lbs." to "pound"; sIn must not be
    ''' Nothing, since ToUpper is called on it.
    ''' </summary>
    Public Shared Function CleanUpUoMDescriptions(sIn As String) As String
        Select Case sIn.ToUpper()
            Case Is = "QUART"
                Return "quart"
            Case Is = "CAN"
                Return "can"
            Case Is = "CWT"
                Return "hundredweight"
            Case Is = "OZ."
                Return "ounce"
            Case Is = "PACK"
                Return "pack"
            Case Is = "BOX"
                Return "box"
            Case Is = "BAG"
                Return "bag"
            Case Is = "JAR"
                Return "jar"
            Case Is = "PKT"
                Return "packet"
            Case Is = "CENT"
                Return "cent"
            Case Is = "EACH"
                Return "each"
            Case Is = "GALLON"
                Return "gallon"
            Case Is = "PKG"
                Return "package"
            Case Is = "QUART"
                Return "quart"
            Case Is = "1/2 GALLON"
                Return "1/2 gallon"
            Case Is = "DOZ."
                Return "dozen"
            Case Is = "1/2 DOZ."
                Return "1/2 dozen"
            Case Is = "LB."
                Return "pound"
            Case Is = "LBS."
                Return "pound"
            Case Is = "LBS"
                Return "pound"
            Case Is = "POUND"
                Return "pound"
            Case Is = "DOZEN"
                Return "dozen"
            Case Is = "CANS"
                Return "can"
            Case Is = "CWTS"
                Return "hundredweight"
            Case Is = "OZS."
                Return "ounce"
            Case Is = "PACKS"
                Return "pack"
            Case Is = "BOXS"
                Return "box"
            Case Is = "BAGS"
                Return "bag"
            Case Is = "JARS"
                Return "jar"
            Case Is = "PKTS"
                Return "packet"
            Case Is = "CENTS"
                Return "cent"
            Case Is = "EACHS"
                Return "each"
            Case Is = "GALLONS"
                Return "gallon"
            Case Is = "PKGS"
                Return "package"
            Case Is = "QUARTS"
                Return "quart"
            Case Is = "1/2 GALLONS"
                Return "1/2 gallon"
            Case Is = "DOZS."
                Return "dozen"
            Case Is = "1/2 DOZS."
                Return "1/2 dozen"
            Case Is = "LBS"
                Return "pound"
            Case Is = "POUNDS"
                Return "pound"
            Case Is = "SINGLE STRENGTH FLUID OUNCES"
                Return "single strength fluid ounce"
            Case Is = "FLUID OUNCES"
                Return "fluid ounce"
            Case Is = "RECONSTITUTED FLUID OUNCES"
                Return "reconstituted fluid ounce"
            Case Is = "DOZENS"
                Return "dozen"
            Case Is = "OUNCES"
                Return "ounce"
            Case Else
                ' Unknown units come back unchanged, keeping their original case.
                Return sIn
        End Select

    End Function

    ''' <summary>
    ''' Special-cases three words; anything else gets "s" appended to the input as given, e.g.
    ''' "gallon" to "gallons" and "1/2 dozen" to "1/2 dozens".
    ''' </summary>
    Public Shared Function MakeUoMPlural(sIn As String) As String
        Select Case sIn.ToUpper
            Case Is = "BOX"
                Return "boxes"
            Case Is = "EACH"
                Return "eaches"
            Case Is = "RECONSTITUTED FLUID OUNCES"
                Return "reconstituted fluid ounces"
            Case Else
                Return sIn & "s"
        End Select

    End Function

    ''' <summary>
    ''' Only a quantity of exactly 1 stays singular; 0, 0.5 and 2 all give the plural form.
    ''' </summary>
    Public Shared Function UomDescByQty(ByVal description As String, ByVal quantity As Decimal) As String
        If quantity = 1 Then
            Return description
        Else
            Return MakeUoMPlural(description)
        End If
    End Function

    ''' <summary>
    ''' Divides by a factor chosen by status: children, infants with bfAmount "1", other infants,
    ''' and every other status sharing the last factor; LtoM multiplies by the same factor, so the
    ''' two undo each other for equal arguments.
    ''' </summary>
    Public Shared Function MtoL(ByVal wicStatus As String, ByVal bfAmount As String, ByVal mQty As Decimal) As Decimal
        Select Case wicStatus
            Case Is = WicStatusCode.Child
                Return mQty / GetSubstitutionChildrenLMcf()
            Case Is = WicStatusCode.Infant
                If bfAmount = "1" Then
                    Return mQty / GetSubstitutionInfants1LMcf()
                Else
                    Return mQty / GetSubstitutionInfants245LMcf()
                End If
            Case Else
                Return mQty / GetSubstitutionWomenLMcf()
        End Select
    End Function

    ''' <summary>
    ''' Mirror of MtoL; if the chosen factor is 0, MtoL throws on Decimal division while this
    ''' returns 0.
    ''' </summary>
    Public Shared Function LtoM(ByVal wicStatus As String, ByVal bfAmount As String, ByVal mQty As Decimal) As Decimal
        Select Case wicStatus
            Case Is = WicStatusCode.Child
                Return mQty * GetSubstitutionChildrenLMcf()
            Case Is = WicStatusCode.Infant
                If bfAmount = "1" Then
                    Return mQty * GetSubstitutionInfants1LMcf()
                Else
                    Return mQty * GetSubstitutionInfants245LMcf()
                End If
            Case Else
                Return mQty * GetSubstitutionWomenLMcf()
        End Select
    End Function

#End Region

End Class
