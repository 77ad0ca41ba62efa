' Applies the matching modDataTable time conversion to every table in a DataSet, one table at a
' time. A Nothing DataSet is ignored.
Imports System.Data

Namespace WIC.Common

	Public Module modDataSet

		Public Sub ToLocalTime(ByVal dsData As DataSet)
			If (dsData IsNot Nothing) Then
				For Each aTable As DataTable In dsData.Tables
					modDataTable.ToLocalTime(aTable)
				Next
			End If
		End Sub

		Public Sub ToUniversalTime(ByVal dsData As DataSet)
			If (dsData IsNot Nothing) Then
				For Each aTable As DataTable In dsData.Tables
					modDataTable.ToUniversalTime(aTable)
				Next
			End If
		End Sub

		Public Sub ToUnspecifiedTime(ByVal dsData As DataSet)
			If (dsData IsNot Nothing) Then
				For Each aTable As DataTable In dsData.Tables
					modDataTable.ToUnspecifiedTime(aTable)
				Next
			End If
		End Sub

	End Module

End Namespace
