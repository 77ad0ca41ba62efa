Imports DRALENIA.BPDS.DataAccess
Imports System.Threading

Namespace WIC.Common
	Public MustInherit Class BusinessManagerBase
		Inherits DRALENIA.BPDS.Base.BusinessManagerBase
		Protected mIsOffline As Boolean

		Public Sub New()
		End Sub
		''' <summary>
		''' Offline turns VerificationIsEnabled off and online turns it on; the parameterless
		''' constructor leaves it unchanged.
		''' </summary>
		Public Sub New(ByVal isOffline As Boolean)
			mIsOffline = isOffline
			Me.DBHelper.VerificationIsEnabled = Not (isOffline)
		End Sub

		''' <summary>
		''' The property that holds the reference to the db. If the connection is close, opens it. 
		''' </summary>
		''' <value>The DBHelper currently active</value>
		Public Overrides Property DBHelper() As DRALENIA.BPDS.DataAccess.DBHelper
			Get
				' Built once, on first use. The user name comes from the current thread principal,
				' so the first caller's identity is kept for the life of this helper.
				If mDBHelper Is Nothing Then
					Dim cryptograpy As New DRALENIA.BPDS.Security.CryptographicProvider
					Dim sKey1, sKey2 As String
					sKey1 = String.Empty
					sKey2 = String.Empty
					Dim vSession As SessionSettings
					vSession = SessionSettings.Load()
					Utilities.GetParts(sKey1, sKey2)
					mDBHelper = New DRALENIA.BPDS.DataAccess.SQLServer.SQLServerHelper(cryptograpy.Decrypt(vSession.T1, sKey1, sKey2), System.Threading.Thread.CurrentPrincipal.Identity.Name, cryptograpy.Decrypt(vSession.T2, sKey1, sKey2), cryptograpy.Decrypt(vSession.T3, sKey1, sKey2), cryptograpy.Decrypt(vSession.T4, sKey1, sKey2))
					' Timeout is in seconds.
					mDBHelper.ExecutionTimeOut = 180 'give the time because CT2 tends to be a slow db
				End If

				' Only the Closed state is reopened; any other state is returned as is. Every read
				' of this property may open the connection.
				If mDBHelper.DatabaseConnection.State = ConnectionState.Closed Then
					mDBHelper.DatabaseConnection.Open()
				End If

				Return mDBHelper
			End Get
			Set(ByVal Value As DRALENIA.BPDS.DataAccess.DBHelper)
				mDBHelper = Value
			End Set
		End Property
		''' <summary>
		''' Fills the dataset with data. Run against the DB
		''' </summary>
		''' <param name="SQL">The SQL to run against the database</param>
		''' <param name="ToFillDS">The DataSet to fill</param>
		''' <param name="dataTableToFill">The Data table to name and describe</param>
		''' <returns>A Populated Dataset From the SQL</returns>
		Protected Function ExecuteDataset(ByVal SQL As String, ByRef ToFillDS As DataSet, Optional ByVal dataTableToFill As String = "", Optional ByVal CloseConnectionWhenDone As Boolean = True) As System.Data.DataSet
			Dim da As New SqlClient.SqlDataAdapter
			Dim MySQLConnection As SqlClient.SqlConnection = Nothing
			Try
				' Fails unless the helper's connection is a SqlConnection. When the connection is
				' not open, ToFillDS is returned unchanged and no error is raised.
				MySQLConnection = DirectCast(Me.DBHelper.DatabaseConnection, System.Data.SqlClient.SqlConnection)
				If (Not MySQLConnection Is Nothing) AndAlso (MySQLConnection.State = ConnectionState.Open) Then
					da = New SqlClient.SqlDataAdapter(SQL, MySQLConnection)
					If dataTableToFill = String.Empty Then
						da.Fill(ToFillDS)
					Else
						da.Fill(ToFillDS, dataTableToFill)
					End If
				End If
				Return ToFillDS
			Catch ex As Exception
				' Only the message of the inner error is kept; its type and stack are lost.
				Throw New Exception("An exception occured in executing the SQL and converting to dataset. Please contact the Help Desk " & ex.Message)
			Finally
				da.Dispose()
				' By default this closes the connection held by DBHelper (its getter reopens it). Pass
				' False when several calls must share the same connection.
				If CloseConnectionWhenDone = True AndAlso MySQLConnection IsNot Nothing Then
					MySQLConnection.Close()
				End If

			End Try

		End Function

		Public ReadOnly Property SQLConnection() As SqlClient.SqlConnection
			Get
				Return DirectCast(Me.DBHelper.DatabaseConnection, SqlClient.SqlConnection)
			End Get
		End Property

		''' <summary>
        ''' Runs the data object verification code for the object. Used in presaving objects to ensure integrity
		''' </summary>
		Public Overrides Sub Verify()

		End Sub
	End Class
End Namespace
