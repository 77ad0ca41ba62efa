' Gives callers one entry point for bank exception, bank reconciliation, exception resolution and
' food instrument operations, choosing a backend on each call by IsOnLine. Online, the arguments
' go to ServiceInstance.FinancialServices, with object arguments first turned into XML strings by
' a Translator. The XML reply is passed to ExceptionTranslator.CheckForException and then read
' into either a typed DataSet or a new business object. Offline, a new FinancialManager is created
' for the call and its result is returned directly. Each method builds its own Translator or
' FinancialManager, so calls do not depend on one another.
Imports WIC.Common
Imports WIC.Common.ServiceInstanceFactory

Imports WIC.FinancialManagement
Imports WIC.FoodInstruments
Imports System.IO

Public Class FinancialServicesAgent
    Inherits ServiceAgentBase
    Private mOnline As Boolean

    ''' <summary>
    ''' Looks up one bank exception by LogID. Online, a non-empty reply is loaded into a new
    ''' BankException, and an empty reply still yields that new, unfilled object rather than
    ''' Nothing. Offline, whatever FinancialManager returns is passed back unchanged.
    ''' </summary>
    Public Function GetBankException(ByVal LogID As Integer) As BankException
        Dim BankExceptionXML As String
        Dim BankException As BankException = Nothing
        Dim translator As DRALENIA.BPDS.DataAccess.Translator
        Dim financialManager As FinancialManager

        ' IsOnLine picks the remote service. Otherwise a locally created FinancialManager handles
        ' the same request with the same arguments.
        If IsOnLine Then
            BankExceptionXML = String.Empty
            BankExceptionXML = ServiceInstance.FinancialServices.GetBankException(LogID)

            ' The raw reply goes through the exception check before the translator touches it, so
            ' that check runs ahead of any deserialization.
            ExceptionTranslator.CheckForException(BankExceptionXML)

            BankException = New BankException
            translator = New DRALENIA.BPDS.DataAccess.Translator
            If BankExceptionXML <> "" Then translator.fromXML(BankExceptionXML, BankException)
        Else
            financialManager = New FinancialManager
            BankException = financialManager.GetBankException(LogID)
        End If

        ' Assigning to the function name sets the return value, and execution then runs on to End
        ' Function.
        GetBankException = BankException
    End Function

    ''' <summary>
    ''' Offline, the call goes to FinancialManager and its result is returned as it is. Online,
    ''' Both objects are serialized first and sent together in one call. The return value is a
    ''' new BankException built from the reply, not BE itself, and an empty reply gives an empty
    ''' object.
    ''' </summary>
    Public Function SaveBankExceptionAndHistory(ByVal BE As BankException, ByVal BEH As BankExceptionHistory) As BankException
        If Not IsOnLine Then
            Dim financialManager As New FinancialManager
            Return financialManager.SaveBankExceptionAndHistory(BE, BEH)
        End If

        ' The two XML strings are filled by toXML and sent in the order the service call takes
        ' them: exception XML first, history XML second.
        Dim xlt As New DRALENIA.BPDS.DataAccess.Translator
        Dim strBEXml As String = ""
        Dim strBEHXml As String = ""

        xlt.toXML(BE, strBEXml)
        xlt.toXML(BEH, strBEHXml)
        Dim result As String = String.Empty
        result = ServiceInstance.FinancialServices.SaveBankExceptionAndHistory(strBEXml, strBEHXml)

        ExceptionTranslator.CheckForException(result)

        Dim businessObjectCollection As BankException
        businessObjectCollection = New BankException
        If result <> "" Then xlt.fromXML(result, businessObjectCollection)

        Return businessObjectCollection

    End Function

    ''' <summary>
    ''' Searches bank exceptions with seven optional string criteria, each defaulting to an empty
    ''' string and forwarded in the same order to either the service or FinancialManager. Online,
    ''' the reply XML is read into a fresh dsBankExceptions, which is returned without further
    ''' changes here.
    ''' </summary>
    Public Function GetBankExceptions(Optional ByVal BenefitNumber As String = "", _
                                        Optional ByVal ExceptionReason As String = "", _
                                        Optional ByVal PaidDateBeg As String = "", _
                                        Optional ByVal PaidDateEnd As String = "", _
                                        Optional ByVal QuarantineDateBeg As String = "", _
                                        Optional ByVal QuarantineDateEnd As String = "", _
                                        Optional ByVal Status As String = "") As dsBankExceptions

        Dim BankExceptionsDSXML As String
        Dim BankExceptionsDS As dsBankExceptions
        Dim financialManager As FinancialManager

        If IsOnLine Then
            BankExceptionsDSXML = ServiceInstance.FinancialServices.GetBankExceptions( _
                                    BenefitNumber, ExceptionReason, PaidDateBeg, PaidDateEnd, _
                                    QuarantineDateBeg, QuarantineDateEnd, Status)

            ExceptionTranslator.CheckForException(BankExceptionsDSXML)

            BankExceptionsDS = New dsBankExceptions
            ' ReadXml over a StringReader loads the reply text into the typed dataset's tables.
            ' Because the dataset is new, no earlier rows are merged with the reply.
            BankExceptionsDS.ReadXml(New StringReader(BankExceptionsDSXML))
        Else
            financialManager = New FinancialManager
            BankExceptionsDS = financialManager.GetBankExceptions(
                                    BenefitNumber, ExceptionReason, PaidDateBeg, PaidDateEnd, _
                                    QuarantineDateBeg, QuarantineDateEnd, Status)
        End If
        Return BankExceptionsDS
    End Function

    ''' <summary>
    ''' Follows the same pattern as GetBankExceptions, but two required Boolean switches come ahead
    ''' of the optional paid-date range. All four values pass unchanged to whichever backend
    ''' IsOnLine selects.
    ''' </summary>
    Public Function GetBankReconciliations(ByVal IncludeExceptions As Boolean, ByVal Summary As Boolean, Optional ByVal PaidDateBeg As String = "", Optional ByVal PaidDateEnd As String = "") As dsBankReconciliations
        Dim BankExceptionsDSXML As String
        Dim BankExceptionsDS As dsBankReconciliations
        Dim financialManager As FinancialManager

        If IsOnLine Then
            BankExceptionsDSXML = ServiceInstance.FinancialServices.GetBankReconciliations(IncludeExceptions, Summary, PaidDateBeg, PaidDateEnd)

            ExceptionTranslator.CheckForException(BankExceptionsDSXML)

            BankExceptionsDS = New dsBankReconciliations
            BankExceptionsDS.ReadXml(New StringReader(BankExceptionsDSXML))
        Else
            financialManager = New FinancialManager
            BankExceptionsDS = financialManager.GetBankReconciliations(IncludeExceptions, Summary, PaidDateBeg, PaidDateEnd)
        End If
        Return BankExceptionsDS
    End Function

    ''' <summary>
    ''' Queries exception resolutions by benefit number, food instrument ID, an FDTU begin and end,
    ''' last name, first name and StateWicID, and returns them as dsV_ResolveException. The dataset
    ''' variable starts as Nothing, but both branches assign it before the return.
    ''' </summary>
    Public Function GetExceptionResolutions(Optional ByVal BenefitNumber As String = "", _
                                            Optional ByVal FoodInstrumentID As String = "", _
                                            Optional ByVal FDTUBeg As String = "", _
                                            Optional ByVal FDTUEnd As String = "", _
                                            Optional ByVal LastName As String = "", _
                                            Optional ByVal FirstName As String = "", _
                                            Optional ByVal StateWicID As String = "") As dsV_ResolveException

        Dim FoodInstrumentsDSXML As String = ""
        Dim FoodInstrumentsDS As dsV_ResolveException = Nothing
        Dim financialManager As FinancialManager

        If IsOnLine Then
            FoodInstrumentsDSXML = ServiceInstance.FinancialServices.GetExceptionResolutions(BenefitNumber, FoodInstrumentID, FDTUBeg, FDTUEnd, LastName, FirstName, StateWicID)

            ExceptionTranslator.CheckForException(FoodInstrumentsDSXML)

            FoodInstrumentsDS = New dsV_ResolveException
            FoodInstrumentsDS.ReadXml(New StringReader(FoodInstrumentsDSXML))
        Else
            financialManager = New FinancialManager
            FoodInstrumentsDS = financialManager.GetExceptionResolutions(BenefitNumber, FoodInstrumentID, FDTUBeg, FDTUEnd, LastName, FirstName, StateWicID)
        End If
        Return FoodInstrumentsDS
    End Function

    ''' <summary>
    ''' Mirrors GetBankExceptions, except that the last filter is Action instead of Status and the
    ''' result is a dsBankExceptionHistories dataset.
    ''' </summary>
    Public Function GetBankExceptionHistoryDS(Optional ByVal BenefitNumber As String = "", _
                                              Optional ByVal ExceptionReason As String = "", _
                                              Optional ByVal PaidDateBeg As String = "", _
                                              Optional ByVal PaidDateEnd As String = "", _
                                              Optional ByVal QuarantineDateBeg As String = "", _
                                              Optional ByVal QuarantineDateEnd As String = "", _
                                              Optional ByVal Action As String = "") _
    As dsBankExceptionHistories

        Dim BankExceptionHistoriesDSXML As String
        Dim BankExceptionHistoriesDS As dsBankExceptionHistories = Nothing
        Dim financialManager As FinancialManager

        If IsOnLine Then
            BankExceptionHistoriesDSXML = ServiceInstance.FinancialServices.GetBankExceptionHistoryDS( _
                                    BenefitNumber, ExceptionReason, PaidDateBeg, PaidDateEnd, _
                                    QuarantineDateBeg, QuarantineDateEnd, Action)

            ExceptionTranslator.CheckForException(BankExceptionHistoriesDSXML)

            BankExceptionHistoriesDS = New dsBankExceptionHistories
            BankExceptionHistoriesDS.ReadXml(New StringReader(BankExceptionHistoriesDSXML))
        Else
            financialManager = New FinancialManager
            BankExceptionHistoriesDS = financialManager.GetBankExceptionHistoryDS(
                                    BenefitNumber, ExceptionReason, PaidDateBeg, PaidDateEnd, _
                                    QuarantineDateBeg, QuarantineDateEnd, Action)
        End If
        Return BankExceptionHistoriesDS
    End Function

    ''' <summary>
    ''' Online, FI is created before the service call, so an empty reply returns an empty
    ''' FoodInstrument and a non-empty reply is deserialized into it. SerNum reaches the service or
    ''' FinancialManager unchanged.
    ''' </summary>
    Public Function UnPostToFoodInstrument(ByVal SerNum As String) As FoodInstrument
        Dim FI As FoodInstrument = Nothing
        Dim FoodInstrumentXML As String
        Dim translator As DRALENIA.BPDS.DataAccess.Translator
        Dim financialManager As FinancialManager

        If IsOnLine Then
            FI = New FoodInstrument
            FoodInstrumentXML = String.Empty
            FoodInstrumentXML = ServiceInstance.FinancialServices.UnPostToFoodInstrument(SerNum)

            ExceptionTranslator.CheckForException(FoodInstrumentXML)

            translator = New DRALENIA.BPDS.DataAccess.Translator
            If FoodInstrumentXML <> "" Then translator.fromXML(FoodInstrumentXML, FI)
        Else
            financialManager = New FinancialManager
            FI = financialManager.UnPostToFoodInstrument(SerNum)
        End If

        UnPostToFoodInstrument = FI
    End Function

    ''' <summary>
    ''' Sends BE together with SerNum. Online, BE is serialized and the result comes back in a
    ''' separate BE1, so the returned object is never the caller's BE. Offline, the BE instance
    ''' itself is handed to FinancialManager and its return value is used.
    ''' </summary>
    Public Function PostToFoodInstrument(ByVal SerNum As String, ByVal BE As BankException) As BankException
        Dim BE1 As BankException = Nothing
        Dim BankExceptionXML As String
        Dim translator As DRALENIA.BPDS.DataAccess.Translator
        Dim financialManager As FinancialManager
        Dim BEXml As String

        If IsOnLine Then
            ' One translator serves both directions: toXML for the outgoing BE here, and fromXML
            ' for the reply after the exception check.
            translator = New DRALENIA.BPDS.DataAccess.Translator
            BEXml = ""
            translator.toXML(BE, BEXml)

            BE1 = New BankException
            BankExceptionXML = String.Empty
            BankExceptionXML = ServiceInstance.FinancialServices.PostToFoodInstrument(SerNum, BEXml)

            ExceptionTranslator.CheckForException(BankExceptionXML)

            If BankExceptionXML <> "" Then translator.fromXML(BankExceptionXML, BE1)
        Else
            financialManager = New FinancialManager
            BE1 = financialManager.PostToFoodInstrument(SerNum, BE)
        End If

        PostToFoodInstrument = BE1
    End Function

    ''' <summary>
    ''' Same flow as PostToFoodInstrument but calling the swap operation: serialize BE, send it with
    ''' SerNum, check the reply, and fill a new BankException only when the reply is not empty.
    ''' </summary>
    Public Function SwapToFoodInstrument(ByVal SerNum As String, ByVal BE As BankException) As BankException
        Dim BE1 As BankException = Nothing
        Dim BankExceptionXML As String
        Dim translator As DRALENIA.BPDS.DataAccess.Translator
        Dim financialManager As FinancialManager
        Dim BEXml As String

        If IsOnLine Then
            translator = New DRALENIA.BPDS.DataAccess.Translator
            BEXml = ""
            translator.toXML(BE, BEXml)

            BE1 = New BankException
            BankExceptionXML = String.Empty
            BankExceptionXML = ServiceInstance.FinancialServices.SwapToFoodInstrument(SerNum, BEXml)

            ExceptionTranslator.CheckForException(BankExceptionXML)

            If BankExceptionXML <> "" Then translator.fromXML(BankExceptionXML, BE1)
        Else
            financialManager = New FinancialManager
            BE1 = financialManager.SwapToFoodInstrument(SerNum, BE)
        End If

        SwapToFoodInstrument = BE1
    End Function

End Class
