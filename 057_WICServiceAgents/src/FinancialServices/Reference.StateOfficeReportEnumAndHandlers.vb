' Declares the report-scope values and the callback signatures that the FinancialServices client
' code uses to exchange data with the financial web service. The enumeration is read and written
' as XML text under the service's schema namespace, so its member names are what travels over the
' wire. Each delegate type has the same two-parameter shape: the object that raised the event, and
' an event-args class named after one service operation, such as saving a journal, a rebate
' agreement or a statement line, searching journals, or updating a breastfed count. Handlers of
' these types are meant to be attached to the matching completion events of the asynchronous calls
' made through System.Web.Services, and they read the operation's outcome from the typed args.
' Adding a handler for a new operation means pairing a new delegate with its own args class in the
' same way.
Namespace FinancialServices
    
    ''' <summary>
    ''' XmlSerializer writes and reads these members by their names, because no XmlEnum attribute
    ''' overrides them. For example, State is sent as the text "State", and Grantee as "Grantee".
    ''' Renaming a member therefore changes the contract with the service. Incoming text that
    ''' matches no member cannot be deserialized. The implicit integer values follow declaration
    ''' order, from Agency as 0 through FoodCenter as 5. Reordering members leaves the XML unchanged
    ''' but shifts those numbers, which affects any code that casts the values or stores them as
    ''' integers. The XmlType namespace must match the one the service uses for this type, or the
    ''' values will not bind.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/Wic.Services/FinancialServices")>  _
    Public Enum StateOfficeReportEnum
        
        '''<remarks/>
        Agency
        
        '''<remarks/>
        State
        
        '''<remarks/>
        Clinic
        
        '''<remarks/>
        All
        
        '''<remarks/>
        Grantee
        
        '''<remarks/>
        FoodCenter
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
    Public Delegate Sub SaveJournalCompletedEventHandler(ByVal sender As Object, ByVal e As SaveJournalCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
    Public Delegate Sub SaveJournalEntryCompletedEventHandler(ByVal sender As Object, ByVal e As SaveJournalEntryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
    Public Delegate Sub SaveNaturalAccountCompletedEventHandler(ByVal sender As Object, ByVal e As SaveNaturalAccountCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
    Public Delegate Sub SaveRebateAccountTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As SaveRebateAccountTransactionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
    Public Delegate Sub SaveRebateAgreementCompletedEventHandler(ByVal sender As Object, ByVal e As SaveRebateAgreementCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
    Public Delegate Sub SaveRebateAgreementItemCompletedEventHandler(ByVal sender As Object, ByVal e As SaveRebateAgreementItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
    Public Delegate Sub SaveRebateAgreementItemRxsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveRebateAgreementItemRxsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
    Public Delegate Sub SaveRebateManufacturerProductCompletedEventHandler(ByVal sender As Object, ByVal e As SaveRebateManufacturerProductCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
    Public Delegate Sub SaveRebateScheduleCompletedEventHandler(ByVal sender As Object, ByVal e As SaveRebateScheduleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
    Public Delegate Sub SaveRebateSupplierCompletedEventHandler(ByVal sender As Object, ByVal e As SaveRebateSupplierCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
    Public Delegate Sub SaveStatementCompletedEventHandler(ByVal sender As Object, ByVal e As SaveStatementCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
    Public Delegate Sub SaveStatementLineAccountCompletedEventHandler(ByVal sender As Object, ByVal e As SaveStatementLineAccountCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
    Public Delegate Sub SaveStatementLineAccountsCompletedEventHandler(ByVal sender As Object, ByVal e As SaveStatementLineAccountsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
    Public Delegate Sub SaveStatementLineCompletedEventHandler(ByVal sender As Object, ByVal e As SaveStatementLineCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
    Public Delegate Sub SearchJournalCompletedEventHandler(ByVal sender As Object, ByVal e As SearchJournalCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
    Public Delegate Sub SwapToFoodInstrumentCompletedEventHandler(ByVal sender As Object, ByVal e As SwapToFoodInstrumentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
    Public Delegate Sub UnPostToFoodInstrumentCompletedEventHandler(ByVal sender As Object, ByVal e As UnPostToFoodInstrumentCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
    Public Delegate Sub UpdateNumberBreastfedCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateNumberBreastfedCompletedEventArgs)
    
End Namespace
