' Runs two stored-procedure queries on DBHelper.DatabaseConnection and fills the results into the
' dsCertificationHistory passed to the constructor. Both methods write into that same dataset and
' return it, so one object ends up holding both the history and the detail tables. After each
' query, the Finally block closes the connection if it is still open.
Imports System.Data
Imports System.Data.SqlClient
Imports DRALENIA.BPDS.Base.Common

Public Class CertificationHistory
	Inherits WIC.Common.BusinessManagerBase

	Private ds As dsCertificationHistory
	Public Property Dataset() As dsCertificationHistory
		Get
			Return ds
		End Get
		Set(ByVal value As dsCertificationHistory)
			ds = value
		End Set
	End Property

	Public Sub New(ByVal certificationHistoryDataset As dsCertificationHistory)
		ds = certificationHistoryDataset
	End Sub
	Public Function GetCertificationHistory(ByVal stateWicID As String) As dsCertificationHistory
		Dim selectCommand As SqlCommand
		Dim objDataAdapter As New SqlDataAdapter

		Try
			selectCommand = New SqlCommand("uspCERTIFICATIONHISTORY_SELECT", DBHelper.DatabaseConnection)
			' The parameter is VarChar with size 8, so a longer ID is cut to its first 8
			' characters before it reaches the procedure.
			selectCommand.Parameters.Add("@STATEWICID", SqlDbType.VarChar, 8).Value = stateWicID
			selectCommand.CommandType = CommandType.StoredProcedure
			' Ninety seconds here, while GetCertificationDetail keeps the default of 30.
			selectCommand.CommandTimeout = 90
			With objDataAdapter
				.SelectCommand = selectCommand
				' Fill adds to whatever the table already holds and merges rows only where a
				' primary key matches, so repeated calls can accumulate rows.
				.Fill(ds.CertificationHistory)
			End With

			Return ds
		Catch objException As Exception
			Throw objException
		Finally
			If DBHelper.DatabaseConnection IsNot Nothing Then
				If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
					DBHelper.DatabaseConnection.Close()
				End If
			End If
		End Try

	End Function

	Public Function GetCertificationDetail(ByVal certificationID As Integer) As dsCertificationHistory
		Dim selectCommand As SqlCommand
		Dim objDataAdapter As New SqlDataAdapter

		Try
			selectCommand = New SqlCommand("upsCERTIFICATIONDETAIL_SELECT", DBHelper.DatabaseConnection)
			selectCommand.Parameters.Add("@CERTIFICATIONID", SqlDbType.Int, 10).Value = certificationID
			selectCommand.CommandType = CommandType.StoredProcedure

			With objDataAdapter
				.SelectCommand = selectCommand
				.Fill(ds.CertificationDetail)
			End With

			Return ds
		Catch objException As Exception
			Throw objException
		Finally
			If DBHelper.DatabaseConnection IsNot Nothing Then
				If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
					DBHelper.DatabaseConnection.Close()
				End If
			End If
		End Try

	End Function

End Class
