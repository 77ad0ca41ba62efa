' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' WebService2 and what 057's server class VendorServices.VendorService (built here) calls besides its WicVendor
' (VendorManager): the XML answers (Converter), the caller's session and the answer cache (Utilities). Written from
' that caller, with only what it uses.

Imports System.Reflection
Imports System.Threading

''' <summary>The base of the central web services' classes: an ASP.NET web service.</summary>
Public Class WebService2
    Inherits System.Web.Services.WebService
End Class

Namespace Converter

    ''' <summary>The answers as the clients read them (WicServicesStandIn.Answers).</summary>
    Public Module Converter

        ''' <summary>
        ''' The text of an answer (a DataSet, or what VendorManager answers: a business object or collection) in the
        ''' form the callers of the operation read it.
        ''' </summary>
        Public Function DataSetToXml(ByVal data As Object) As String
            Return Global.WicServicesStandIn.Answers.ToText(data)
        End Function

        Public Function DataTableToXML(ByVal table As DataTable) As String
            Return Global.WicServicesStandIn.Answers.ToText(table)
        End Function

    End Module

End Namespace

Namespace Utilities

    ''' <summary>The caller's session: the location the call runs at (the thread principal, as the stand-in sets it).</summary>
    Public NotInheritable Class SessionManager

        Public Shared ReadOnly Property AgencyId() As String
            Get
                Dim staff = TryCast(Thread.CurrentPrincipal, WIC.Security.IStaffMember)
                If staff Is Nothing OrElse staff.Location Is Nothing Then Return ""
                Return staff.Location.AgencyId
            End Get
        End Property

    End Class

    ''' <summary>The keys of the cached answers.</summary>
    Public NotInheritable Class CacheKeyManager

        Public Shared Function FoodCriteriaCacheKey(ByVal highRiskVendorInvestigationId As String) As String
            Return "FoodCriteria:" & highRiskVendorInvestigationId
        End Function

        Public Shared Function ActiveVendorsCacheKey() As String
            Return "ActiveVendors:" & SessionManager.AgencyId
        End Function

        Public Shared Function SelectedVendorCacheKey(ByVal vendorId As Integer) As String
            Return "SelectedVendor:" & vendorId
        End Function

    End Class

    ''' <summary>
    ''' The answers by key. A loader is the text of the call that makes the answer, e.g.
    ''' "DataSetToXml(objVendor.GetTipAnalysisCriteria(12))": calls of Converter's functions and of the WicVendor
    ''' (VendorManager) methods, named bare or on objVendor, with literal arguments. No answer is kept: a saved vendor,
    ''' event or criterion shows at once, as the savers remove no key.
    ''' </summary>
    Public NotInheritable Class CacheManager

        Public Shared Function GetFromCache(ByVal key As String, ByVal loader As String) As String
            Dim position As Integer = 0
            Dim answer As Object = Evaluate(loader.Replace(" ", ""), position)
            Return If(TypeOf answer Is String, CStr(answer), Converter.DataSetToXml(answer))
        End Function

        ''' <summary>A call Name(arguments) or a literal, read from the loader text at position.</summary>
        Private Shared Function Evaluate(ByVal text As String, ByRef position As Integer) As Object
            Dim start As Integer = position
            While position < text.Length AndAlso "(),".IndexOf(text(position)) < 0
                position += 1
            End While
            Dim name As String = text.Substring(start, position - start)
            If position >= text.Length OrElse text(position) <> "(" Then Return name
            position += 1
            Dim arguments As New List(Of Object)
            While text(position) <> ")"
                arguments.Add(Evaluate(text, position))
                If text(position) = "," Then position += 1
            End While
            position += 1
            name = name.Substring(name.LastIndexOf("."c) + 1)
            Dim converterFunction As MethodInfo = GetType(Converter.Converter).GetMethod(name, BindingFlags.Public Or BindingFlags.Static Or BindingFlags.IgnoreCase)
            If converterFunction IsNot Nothing Then Return converterFunction.Invoke(Nothing, arguments.ToArray())
            Return Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(New WIC.Vendor.VendorManager(), Nothing, name, arguments.ToArray(), Nothing, Nothing, Nothing)
        End Function

    End Class

End Namespace
