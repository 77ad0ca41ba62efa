' A plain stand-in for WMI (the Windows management service) as System.Management, written for this project's runs and
' tests, with the members the code calls: a scope, a WQL query "SELECT props FROM class [WHERE prop='value']", a
' searcher that runs it, a class whose instances are listed, and the objects found with their properties by name. The
' classes this machine answers:
'   Win32_PnPEntity - its plug-and-play devices: the scanners attached, which are the scanner stand-ins installed beside
'     the program (stubs/EZTwain: the "Blank Page Scanner"), each a USB still-image device (Service "usbscan") named by
'     its product name and maker.
'   Win32_NetworkAdapterConfiguration - its network adapters (System.Net.NetworkInformation): MacAddress, IPEnabled.
' Any other class has no instances.
<Assembly: Reflection.AssemblyVersion("4.0.0.0")>

Namespace System.Management

    Public Class ManagementScope
        Public Sub New(ByVal path As String)
            Me.Path = path
        End Sub

        Public ReadOnly Property Path() As String
    End Class

    Public Class ObjectQuery
        Public Sub New(ByVal queryString As String)
            Me.QueryString = queryString
        End Sub

        Public ReadOnly Property QueryString() As String
    End Class

    Public Class ManagementBaseObject
        Private ReadOnly mProperties As Dictionary(Of String, Object)

        Friend Sub New(ByVal properties As Dictionary(Of String, Object))
            mProperties = New Dictionary(Of String, Object)(properties, StringComparer.OrdinalIgnoreCase)
        End Sub

        ''' <summary>A property's value, Nothing where the object has none.</summary>
        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Dim value As Object = Nothing
                mProperties.TryGetValue(propertyName, value)
                Return value
            End Get
        End Property
    End Class

    Public Class ManagementObject
        Inherits ManagementBaseObject

        Friend Sub New(ByVal properties As Dictionary(Of String, Object))
            MyBase.New(properties)
        End Sub
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable, IDisposable

        Private ReadOnly mObjects As List(Of ManagementBaseObject)

        Friend Sub New(ByVal objects As IEnumerable(Of ManagementBaseObject))
            mObjects = objects.ToList()
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return mObjects.Count
            End Get
        End Property

        Public Function GetEnumerator() As ManagementObjectEnumerator
            Return New ManagementObjectEnumerator(mObjects)
        End Function

        Private Function GetEnumeratorOfList() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Public Class ManagementObjectEnumerator
            Implements IEnumerator, IDisposable

            Private ReadOnly mObjects As List(Of ManagementBaseObject)
            Private mIndex As Integer = -1

            Friend Sub New(ByVal objects As List(Of ManagementBaseObject))
                mObjects = objects
            End Sub

            Public ReadOnly Property Current() As ManagementBaseObject
                Get
                    Return mObjects(mIndex)
                End Get
            End Property

            Private ReadOnly Property CurrentItem() As Object Implements IEnumerator.Current
                Get
                    Return Current
                End Get
            End Property

            Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
                mIndex += 1
                Return mIndex < mObjects.Count
            End Function

            Public Sub Reset() Implements IEnumerator.Reset
                mIndex = -1
            End Sub

            Public Sub Dispose() Implements IDisposable.Dispose
            End Sub
        End Class
    End Class

    Public Class ManagementObjectSearcher
        Inherits ComponentModel.Component

        Private ReadOnly mQuery As ObjectQuery

        Public Sub New(ByVal scope As ManagementScope, ByVal query As ObjectQuery)
            mQuery = query
        End Sub

        ''' <summary>The instances of the query's class whose WHERE property has the value named.</summary>
        Public Function [Get]() As ManagementObjectCollection
            Dim m = Text.RegularExpressions.Regex.Match(mQuery.QueryString, "^\s*SELECT\s+.+?\s+FROM\s+(\w+)(?:\s+WHERE\s+(\w+)\s*=\s*'([^']*)')?\s*$", Text.RegularExpressions.RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New ArgumentException("Not a query this machine answers: " & mQuery.QueryString)
            Dim found As IEnumerable(Of ManagementBaseObject) = Machine.Instances(m.Groups(1).Value)
            If m.Groups(2).Success Then
                found = found.Where(Function(o) String.Equals(Convert.ToString(o(m.Groups(2).Value)), m.Groups(3).Value, StringComparison.OrdinalIgnoreCase))
            End If
            Return New ManagementObjectCollection(found)
        End Function
    End Class

    Public Class ManagementClass
        Inherits ManagementObject

        Private ReadOnly mClassName As String

        Public Sub New(ByVal path As String)
            MyBase.New(New Dictionary(Of String, Object) From {{"__CLASS", path}})
            mClassName = path
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            Return New ManagementObjectCollection(Machine.Instances(mClassName))
        End Function
    End Class

    ''' <summary>The instances of a class on this machine.</summary>
    Friend NotInheritable Class Machine
        Private Sub New()
        End Sub

        Public Shared Function Instances(ByVal className As String) As IEnumerable(Of ManagementBaseObject)
            Select Case className.ToLowerInvariant()
                Case "win32_pnpentity"
                    If Not IO.File.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EZTwain.dll")) Then Exit Select
                    Return {New ManagementObject(New Dictionary(Of String, Object) From {
                        {"Name", EZTwain.ProductName}, {"Description", EZTwain.ProductName},
                        {"Manufacturer", EZTwain.Manufacturer}, {"Service", "usbscan"}})}
                Case "win32_networkadapterconfiguration"
                    Return NetworkInterface.GetAllNetworkInterfaces().Select(Function(n) CType(New ManagementObject(New Dictionary(Of String, Object) From {
                        {"Description", n.Description},
                        {"MacAddress", String.Join(":", n.GetPhysicalAddress().GetAddressBytes().Select(Function(b) b.ToString("X2")))},
                        {"IPEnabled", n.OperationalStatus = OperationalStatus.Up AndAlso n.GetIPProperties().UnicastAddresses.Count > 0}}), ManagementBaseObject))
            End Select
            Return Enumerable.Empty(Of ManagementBaseObject)()
        End Function
    End Class

End Namespace
