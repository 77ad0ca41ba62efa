' Declares three members through which a set reports its table names, table types and row types as
' lists.
Namespace WIC.Common
Public Interface IBusinessObjectSet
	Function GetTableNames() As List(Of String)
	Function GetTableTypes() As List(Of Type)
	Function GetRowTypes() As List(Of Type)
End Interface
End Namespace
