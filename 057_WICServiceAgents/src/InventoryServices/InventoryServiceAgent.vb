Namespace InventoryServices

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
    Public Delegate Sub SaveSupplierCompletedEventHandler(ByVal sender As Object, ByVal e As SaveSupplierCompletedEventArgs)

End Namespace
