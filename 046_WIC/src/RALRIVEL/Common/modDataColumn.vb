' Forwards a DataColumn to DBUtil.CloneDataColumn and returns the result.
Imports System.Data

Namespace WIC.Common

	Public Module modDataColumn

		Public Function Clone(oColumn As DataColumn) As DataColumn
			Return DBUtil.CloneDataColumn(oColumn)
		End Function

	End Module

End Namespace
