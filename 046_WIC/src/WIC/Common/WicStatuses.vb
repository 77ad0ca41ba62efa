' Fills a typed collection with WicStatus objects read from SQL Server. LoadFromDatabase builds
' its connection from SessionSettings values decrypted with parts from Utilities.GetParts. It then
' runs one query and adds one WicStatus per returned row.
Imports DRALENIA.BPDS.Security

Namespace WIC.Common

Public Class WicStatuses
	Inherits DRALENIA.BPDS.BusinessObjectCollection
#Region "Items"
	''' <summary>
	''' Get casts each stored item to WicStatus, so an item of any other BusinessObject type raises
	''' an InvalidCastException here.
	''' </summary>
	Default Public Shadows Property Item(ByVal index As Integer) As Wic.Common.WicStatus
		Get
			Item = CType(MyBase.Item(index), Wic.Common.WicStatus)
		End Get

		Set(ByVal value As Wic.Common.WicStatus)
			MyBase.Item(index) = CType(value, DRALENIA.BPDS.BusinessObject)
		End Set
	End Property

	''' <summary>
	''' Loads this collection with all the Wic Status codes from the database
	''' </summary>
	''' <remarks></remarks>
	Public Sub LoadFromDatabase()
		Dim Crypto As New DRALENIA.BPDS.Security.CryptographicProvider
		Dim SQL As DRALENIA.BPDS.DataAccess.SQLServer.SQLServerHelper
		Dim ResultsDataSet As DataSet
		Dim T1 = String.Empty
		Dim T2 = String.Empty


		Dim settings As Wic.Common.SessionSettings = Wic.Common.SessionSettings.Load
		' T1 and T2 go to GetParts before they serve as the decryption arguments on the next line.
		Wic.Common.Utilities.GetParts(T1, T2)

		SQL = New DRALENIA.BPDS.DataAccess.SQLServer.SQLServerHelper(Crypto.Decrypt(settings.T1, T1, T2), Crypto.Decrypt(settings.T2, T1, T2), Crypto.Decrypt(settings.T2, T1, T2), Crypto.Decrypt(settings.T3, T1, T2), Crypto.Decrypt(settings.T4, T1, T2))
		SQL.ExecutionTimeOut = 180

		' Statuses 'I' and 'C' are left out, and rows come back in WaitingListSortValue order.
		' COALESCE makes a NULL description arrive as '', so the String cast below cannot fail on
		' DBNull.
		Dim Command As String = "Select WicStatus, coalesce(Description, '') as Description From WicStatus Where not WicStatus in ('I', 'C') Order By WaitingListSortValue"
		ResultsDataSet = SQL.ExecuteDataSet(Command)

		' If the query returns no rows, nothing is added. Existing items are never cleared, so a
		' second call appends another copy of every status.
		For Each WicStatusRow As DataRow In ResultsDataSet.Tables(0).Rows
			Dim WicStatus As New Wic.Common.WicStatus
			WicStatus.WicStatusCode = CType(WicStatusRow(0), String)
			WicStatus.Description = CType(WicStatusRow(1), String)
			Me.Add(WicStatus)
		Next
		' The connection is closed only after every row has been copied into the collection.
		SQL.DatabaseConnection.Close()
		SQL = Nothing
	End Sub

#End Region 'Items
End Class

End Namespace
