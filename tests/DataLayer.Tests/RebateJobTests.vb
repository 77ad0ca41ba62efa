Imports WIC.FinancialManagement

Public Class RebateJobTests
    Implements IClassFixture(Of StandInServer)

    Private ReadOnly mServer As StandInServer

    Public Sub New(server As StandInServer)
        mServer = server
        mServer.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub ASupplierSavedWithItsAgreementProductAndAccountTransactionIsListedWithTheAgreementsDates()
        Dim supplier As New RebateSupplier()
        supplier.SupplierName = "Formula Maker"
        supplier.City = "Capital City"
        supplier = New FinancialManager().SaveRebateSupplier(supplier)
        Dim agreement As New RebateAgreement()
        agreement.SupplierId = supplier.SupplierId
        agreement.AgreementTitle = "Infant formula 2025"
        agreement.EffectiveDate = #1/1/2025#
        agreement.ExpirationDate = #12/31/2025#
        Call New FinancialManager().SaveRebateAgreement(agreement)
        Dim product As New RebateManufacturerProduct()
        product.SupplierId = supplier.SupplierId
        product.UOMCode = "CN"
        product.ProductDescription = "Formula powder 12.9 oz"
        Call New FinancialManager().SaveRebateManufacturerProduct(product)
        Dim payment As New RebateAccountTransaction()
        payment.SupplierId = supplier.SupplierId
        payment.TransactionTypeCode = "P"
        payment.TransactionDate = #2/1/2025#
        payment.TransactionAmount = 150D
        Call New FinancialManager().SaveRebateAccountTransaction(payment)

        Dim listed As RebateSupplierListItem = New FinancialManager().GetRebateSupplierListItems().Cast(Of RebateSupplierListItem)().Single(Function(s) s.SupplierId = supplier.SupplierId)
        Assert.Equal("Formula Maker", listed.SupplierName)
        Assert.Equal(#12/31/2025#, listed.ExpirationDTTM)
        Assert.Equal(1, New FinancialManager().GetRebateManufacturerProducts(supplier.SupplierId, "").Count)
        Assert.Equal(150D, New FinancialManager().GetRebateAccountTransactions(supplier.SupplierId)(0).TransactionAmount)
        Assert.True(New FinancialManager().IsSupplierInUse(supplier.SupplierId))
    End Sub

End Class
