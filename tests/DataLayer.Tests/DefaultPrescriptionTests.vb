Imports System.Reflection
Imports System.Runtime.Serialization
Imports WIC.Windows.FoodInstruments

''' <summary>
''' The default food package of DefaultPrescripton (009), chosen from the state's business rules (STATEBUSINESSRULES
''' DEFAULT_FOOD_PKG_*) by WIC status, offline against the clinic's local database.
''' </summary>
Public Class DefaultPrescriptionTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        mServer.UseAsLocalDatabase()
    End Sub

    ''' <summary>
    ''' Calls the private GetDefaultFoodPackageFromBusinessRules as LoadDefaultComplianceBuyFoodPrescription does, with
    ''' the status of the calculator input. The constructor would need a whole participant, so the instance is left
    ''' uninitialized (the method uses only its mDefaultFoodPackageId field).
    ''' </summary>
    Private Shared Function DefaultPackage(wicStatus As String) As Integer
        Dim prescription = FormatterServices.GetUninitializedObject(GetType(DefaultPrescripton))
        Dim ci As New CalculatorInputData(wicStatus, "", "4", False, False)
        Try
            Return CInt(GetType(DefaultPrescripton).GetMethod("GetDefaultFoodPackageFromBusinessRules", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(prescription, {wicStatus, ci}))
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    <Fact>
    Public Sub EachWicStatusTakesItsOwnDefaultPackageRuleAndAnEmptyRuleIsAWarning()
        Dim helper = mServer.NewHelper()
        For Each rule In {"BF|11", "CHILD|12", "INFANT|13", "NONBF|14", "PREGNANT|"}
            Dim parts = rule.Split("|"c)
            helper.ExecuteNonQuery(String.Format("UPDATE STATEBUSINESSRULES SET VALUE = '{1}' WHERE CATEGORYID = 'DEFAULT_FOOD_PKG_{0}'", parts(0), parts(1)))
        Next

        Assert.Equal(11, DefaultPackage(WIC.Common.Enums.WicStatusCode.BreastFeeding))
        Assert.Equal(12, DefaultPackage(WIC.Common.Enums.WicStatusCode.Child))
        Assert.Equal(13, DefaultPackage(WIC.Common.Enums.WicStatusCode.Infant))
        Assert.Equal(14, DefaultPackage(WIC.Common.Enums.WicStatusCode.NonBreastFeeding))
        Dim ex = Assert.Throws(Of DRALENIA.BPDS.BusinessObjectException)(Function() DefaultPackage(WIC.Common.Enums.WicStatusCode.Pregnant))
        Dim warning As DRALENIA.BPDS.Rule = Assert.Single(ex.BrokenRules.Cast(Of DRALENIA.BPDS.Rule)())
        Assert.Equal(DRALENIA.BPDS.Rule.LevelTypeEnum.Warning, warning.Level)
        Assert.Equal("A default food package does not exist for the {Pregnant} WIC status. Please create a food package manually.", warning.Message)

        ' Offline the rules are read afresh each time, so a pregnant package set now is the one given.
        helper.ExecuteNonQuery("UPDATE STATEBUSINESSRULES SET VALUE = '15' WHERE CATEGORYID = 'DEFAULT_FOOD_PKG_PREGNANT'")
        Assert.Equal(15, DefaultPackage(WIC.Common.Enums.WicStatusCode.Pregnant))
    End Sub

    ''' <summary>
    ''' F1 Food Prescription > Add > Use Default > a milk row > Edit Food Item (009 frmFoodPrescriptionEditItem): the row
    ''' carries the default's special prescription, whose reasons the window binds to its list that takes no selection;
    ''' the window opens with the row's quantity and takes a changed one.
    ''' </summary>
    <Fact>
    Public Sub AMilkRowOpensInTheEditWindowAndTakesAChangedQuantity()
        Dim input As New CalculatorInputData(WIC.Common.Enums.WicStatusCode.Child, Today.AddYears(-2), Today, "4", False, False)
        input.LoadFoodLimits()
        Dim calculator As New FoodItemCalculator2(input, 101, 0, False)

        Using window As New frmFoodPrescriptionEditItem(calculator, New WIC.FoodInstruments.FoodInfo().GetFoodItem(101), Nothing, calculator.MaxQty, New WIC.FoodInstruments.SpecialRXInfo(), Today, Today.AddMonths(6), Nothing)
            Assert.Equal(calculator.MaxQty, window.Qty)
            window.Qty = calculator.MinQty
            Assert.Equal(calculator.MinQty, window.Qty)
        End Using
    End Sub

    <Fact>
    Public Sub AFoodItemIsFoundByIdAfterALookupByBaseCategory()
        Dim info As New WIC.FoodInstruments.FoodInfo()
        Assert.Equal(101, info.GetFoodItem("1").FoodItemId)
        Assert.Equal("Milk, gallon", info.FoodItemDescription(101))
    End Sub

End Class
