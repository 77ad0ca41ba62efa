' Declares the contract for a hash-based change tracker over business objects. Objects enter
' through AddHash or AddHashes and ComputeHashes, and Insert, Update and Delete record changes
' under a property name and hash. The four accessors return maps from each business object to a
' string.
Namespace WIC.Common
Public Interface IDifferenceEngine

	Sub AddHash(ByRef BusinessObject As DRALENIA.BPDS.BusinessObject)
	Sub AddHashes(ByRef BusinessObjectCollection As DRALENIA.BPDS.BusinessObjectCollection)
	Sub ComputeHashes()
	''' <summary>
	''' The result is typed Object, so callers must cast it back to their engine type.
	''' </summary>
	Function Copy() As Object
	Sub Delete(ByVal PropertyName As String, ByVal Hash As String)
	Sub Insert(ByVal PropertName As String, ByVal Hash As String, ByRef BusinessObject As DRALENIA.BPDS.BusinessObject)
	Sub Update(ByVal PropertyName As String, ByVal Hash As String, ByRef BusinessObject As DRALENIA.BPDS.BusinessObject)

	' Accessors
	Function GetDeletes() As Dictionary(Of DRALENIA.BPDS.BusinessObject, String)
	Function GetInserts() As Dictionary(Of DRALENIA.BPDS.BusinessObject, String)
	Function GetHashes() As Dictionary(Of DRALENIA.BPDS.BusinessObject, String)
	Function GetUpdates() As Dictionary(Of DRALENIA.BPDS.BusinessObject, String)
	Function GetPropertyName(ByRef BusinessObject As DRALENIA.BPDS.BusinessObject) As String

End Interface
End Namespace
