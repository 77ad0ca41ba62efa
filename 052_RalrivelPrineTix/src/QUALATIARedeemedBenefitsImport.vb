' Loads a fixed-width benefit redemption file into SQL Server, then rebuilds an aggregated
' redemption table for that file. Each line starting with "DT" becomes one SQL batch that finds
' the matching food instrument IDs, stamps their paid date and inserts one redeemed-item row.
' Field 21 of the line decides which set of tables is used. All detail batches share one
' transaction, opened at the first detail line after deleting earlier rows with the same file
' name. After commit, a cursor script runs through DBHelper to rebuild the aggregated rows, and
' the file is moved to the archive path. Callers set ImportFilePath (and optionally
' ArchiveFilePath), call ImportFile, then read HasDetailRecords and Warnings.
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Imports WIC.Common

''' <summary>
''' Each instance holds one file's paths and results. SQLConnection comes from the base class, and
''' ImportFile disposes it in its Finally block, so one instance serves one import.
''' </summary>
Public Class QUALATIARedeemedBenefitsImport
	Inherits BusinessManagerBase

#Region " object variables "

	''' <summary>
	''' Only the file name part of this path is stored in the FILENAME columns. It is the key for
	''' deleting earlier rows on a re-run and for the aggregation step.
	''' </summary>
	Private mFilePath As String
	Private mArchiveFilePath As String
	''' <summary>
	''' Only ever set to True, at the first "DT" line. A file with no detail lines leaves it False,
	''' and a second import on the same instance keeps it True.
	''' </summary>
	Private mHasDetailRecords As Boolean = False
	''' <summary>
	''' Never cleared, so warnings from repeated imports on one instance pile up.
	''' </summary>
	Private mWarnings As New StringBuilder

#End Region

#Region " Properties "

	''' <summary>
	''' Path of import file
	''' </summary>
	Public Property ImportFilePath() As String
		Get
			Return mFilePath
		End Get
		Set(ByVal Value As String)
			mFilePath = Value
		End Set
	End Property

	''' <summary>
	''' Desired path for import file archive copy
	''' </summary>
	Public Property ArchiveFilePath() As String
		Get
			Return mArchiveFilePath
		End Get
		Set(ByVal Value As String)
			mArchiveFilePath = Value
		End Set
	End Property

	''' <summary>
	''' Indicates whether the import file contains detail records
	''' </summary>
	''' <remarks>This is a result of the ImportFile() method</remarks>
	Public ReadOnly Property HasDetailRecords() As Boolean
		Get
			Return mHasDetailRecords
		End Get
	End Property

	''' <summary>
	''' Warning text from the file import
	''' </summary>
	Public ReadOnly Property Warnings() As String
		Get
			' Holds one line per detail record whose issuance number matched more than one food
			' instrument ID.
			Return mWarnings.ToString()
		End Get
	End Property

#End Region

#Region " constructors "

	Sub New()
	End Sub

#End Region

	''' <summary>
	''' Throws before the Try if the file is missing, so the Finally block does not run for that
	''' case. Any later failure rolls back the detail transaction and is rethrown.
	''' </summary>
	Public Sub ImportFile()
		Dim sqlSB As New System.Text.StringBuilder
		Dim sqlCmd As New SqlClient.SqlCommand("", Me.SQLConnection)
		Dim begunTrans As Boolean = False
		Dim fileName As String = Nothing
		Dim cat As String = Nothing
		Dim date_record_encountered As DateTime
		Dim quantity As Integer
		Dim redemptionLine() As String
		Dim subcat As String = Nothing
		Dim issuance As String = Nothing
		Dim CDS_Version As String = Nothing
		Dim tempProfileNumber As String
		Dim reader As Microsoft.VisualBasic.FileIO.TextFieldParser
		If File.Exists(mFilePath) Then
			CDS_Version = Path.GetFileName(mFilePath)
			reader = New Microsoft.VisualBasic.FileIO.TextFieldParser(mFilePath)
			reader.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.FixedWidth
			' These 28 widths split each line into fields indexed 0 to 27 in ReadFields. The
			' Select Case below depends on those exact indices.
			reader.SetFieldWidths(2, 2, 3, 7, 15, 19, 2, 3, 5, 8, 8, 1, 17, 2, 6, 6, 8, 20, 8, 2, 4, 9, 6, 1, 1, 5, 8, 72)
			' Values are trimmed, so the issuance field only contains an inner space when it holds
			' two values.
			reader.TrimWhiteSpace = True
		Else
			Throw New Exception("The specified benefit redemption import file doesn't exist.")
		End If

		Try
			Dim portalSQL As New SqlCommand
			portalSQL.Connection = Me.SQLConnection
			portalSQL.CommandText = "select value from ebtconnectioninfo where name = 'SEBT_ProfileNum'"
			' SqlCommand requires an open connection, so SQLConnection must already be open here;
			' the open check further down only covers later commands. This value is compared with
			' field 21 of every detail line.
			tempProfileNumber = portalSQL.ExecuteScalar


			While Not reader.EndOfData
				' Only lines starting with "DT" are imported. Every other line is consumed by
				' ReadLine and ignored.
				If reader.PeekChars(2) = "DT" Then
					redemptionLine = reader.ReadFields()

					Dim sql2 As String = ""
					' A match on the profile number selects the summary tables. There the issuance
					' number is taken directly as the FOODINSTRUMENTID, DistributionItemID stays
					' 0, and no BusinessDay value is written. Otherwise the issuance number is
					' resolved through EBTISSUANCECROSSREF, and the distribution item is looked up
					' by category and subcategory.
					If redemptionLine(21) = tempProfileNumber Then
						sql2 = "DECLARE @Issuance bigint = {Issuance}; " & _
						  "DECLARE @Cat varchar(2) = '{Cat}'; " & _
						  "DECLARE @SubCat varchar(3) = '{SubCat}'; " & _
						  "DECLARE @PaidDate datetime = '{PaidDate}'; " & _
						  "DECLARE @DistID numeric(10,0); " & _
						  "DECLARE @FIList table(FIID int); " & _
						  "/* get list of related FoodInstrumentID's */ " & _
						  "Insert @FIList " & _
						  "SELECT Distinct FOODINSTRUMENTID " & _
						  "FROM SumEBTFoodInstrument " & vbCrLf & _
						  "WHERE FOODINSTRUMENTID = @Issuance  " & vbCrLf & _
						  "/* return number of related FoodInstrument records */ " & _
						  "Select COUNT(*) From @FIList; " & _
						  "/* determine DistributionItemID */ " & _
						  "Set @DistID = 0; " & _
						  "/* update paid date */ " & _
						  "if ((Select COUNT(*) From @FIList) > 0) " &
						  "Update sumEBTFOODINSTRUMENT " & _
							  "Set PAIDDATE = @PaidDate " & _
							  "Where (FOODINSTRUMENTID in(Select FIID From @FIList)) " & _
							  "And (PAIDDATE Is Null); " & _
						  "/* perform redemption record insert */ " & _
						  "INSERT INTO SUMEBTFOODINSTRUMENTITEMREDEEMED " & _
							  "(REDEEMEDITEMID, DISTRIBUTIONITEMID, PURCHASEDATE, TRANSACTIONTYPE, TRANSACTIONCODE, VENDORID, CARDNUMBER, FOODCATEGORYCD, FOODSUBCATEGORYCD, " & _
							  "REDEEMEDQUANTITY, UPCCD, UPCPACKAGESIZEUNITS, CLAIMAMOUNT, " & _
							  "PAIDAMOUNT, FOODINSTRUMENTID, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM, FILENAME) " & _
						  "VALUES " & _
							  "((select ISNULL(max(REDEEMEDITEMID)+1,1) from SUMEBTFOODINSTRUMENTITEMREDEEMED), @DistID, @PaidDate"
					Else
						' Both templates leave {Issuance}, {Cat}, {SubCat} and {PaidDate} for the
						' field loop to fill in. Both also leave the VALUES list open, so the loop
						' appends the remaining columns and the closing text finishes the
						' statement.
						sql2 = "DECLARE @Issuance bigint = {Issuance}; " & _
						  "DECLARE @Cat varchar(2) = '{Cat}'; " & _
						  "DECLARE @SubCat varchar(3) = '{SubCat}'; " & _
						  "DECLARE @PaidDate datetime = '{PaidDate}'; " & _
						  "DECLARE @DistID numeric(10,0); " & _
						  "DECLARE @FIList table(FIID int); " & _
						  "/* get list of related FoodInstrumentID's */ " & _
						  "Insert @FIList " & _
						  "SELECT Distinct FI.FOODINSTRUMENTID " & _
						  "FROM EBTISSUANCECROSSREF AS XRef " & _
							"INNER JOIN FOODINSTRUMENT AS FI " & _
							"ON XRef.FOODINSTRUMENTSETID = FI.FOODINSTRUMENTSETID " & vbCrLf & _
						  "WHERE (cast(XRef.EBTISSUANCENBR as bigint) = @Issuance)  " & vbCrLf & _
						  "/* return number of related FoodInstrument records */ " & _
						  "Select COUNT(*) From @FIList; " & _
						  "/* determine DistributionItemID */ " & _
						  "Set @DistID = IsNull((SELECT top 1 DI.DISTRIBUTIONITEMID " & _
						  "FROM FOODINSTRUMENT AS FI " & _
							"INNER JOIN  FOODINSTRUMENTITEM AS FIDetail " & _
							"ON FI.FOODINSTRUMENTID = FIDetail.FOODINSTRUMENTID " & _
							"INNER JOIN  FOODDISTRIBUTIONITEM AS DI " & _
							"ON FIDetail.DISTRIBUTIONITEMID = DI.DISTRIBUTIONITEMID " & _
						  "WHERE (FI.FOODINSTRUMENTID in(Select FIID From @FIList)) " & _
						  "and (DI.FOODCATEGORYCD = @Cat) " & _
						  "AND (DI.FOODSUBCATEGORYCD = @SubCat)),0); " & _
						  "/* update paid date */ " & _
						  "if ((Select COUNT(*) From @FIList) > 0) " & _
						  "Update FOODINSTRUMENT " & _
							  "Set PAIDDATE = @PaidDate " & _
							  "Where (FOODINSTRUMENTID in(Select FIID From @FIList)) " & _
							  "And (PAIDDATE Is Null); " & _
						  "/* perform redemption record insert */ " & _
						  "INSERT INTO FOODINSTRUMENTITEMREDEEMED " & _
							  "(REDEEMEDITEMID, DISTRIBUTIONITEMID, PURCHASEDATE, TRANSACTIONTYPE, TRANSACTIONCODE, VENDORID, CARDNUMBER, FOODCATEGORYCD, FOODSUBCATEGORYCD, " & _
							  "REDEEMEDQUANTITY, UPCCD, UPCPACKAGESIZEUNITS, CLAIMAMOUNT, " & _
							  "PAIDAMOUNT, BusinessDay, FOODINSTRUMENTID, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM, FILENAME) " & _
						  "VALUES " & _
							  "((select ISNULL(max(REDEEMEDITEMID)+1,1) from FOODINSTRUMENTITEMREDEEMED), @DistID, @PaidDate"
					End If

					If sqlCmd.Connection.State <> ConnectionState.Open Then sqlCmd.Connection.Open()
					If Not begunTrans Then ' remove previous detail records with this file name
						' BEGIN TRANSACTION runs as its own batch but stays open on this
						' connection. Every later batch therefore commits or rolls back as one
						' unit. Both redeemed tables are cleared for this file name whichever
						' branch the lines take, so re-importing a file replaces its rows.
						sqlCmd.CommandText = "BEGIN TRANSACTION; " & _
															"DELETE FOODINSTRUMENTITEMREDEEMED WHERE FILENAME = '" & CDS_Version.Replace("'", "''") & "'; " & _
															"DELETE SUMEBTFOODINSTRUMENTITEMREDEEMED WHERE FILENAME = '" & CDS_Version.Replace("'", "''") & "'; "
						sqlCmd.ExecuteNonQuery()
						begunTrans = True
						mHasDetailRecords = True ' at this point we have determined that this file contains detail records
					End If
					' Clears the builder so each detail line starts from a fresh copy of its
					' template.
					sqlSB.Length = 0
					sqlSB.Append(sql2)
					' Appended values match the insert's column list by position, in field index
					' order. The order is 1, 2, 3, 5, 6, 7 (TRANSACTIONTYPE through
					' FOODSUBCATEGORYCD), then 8, 12, 13, 14, 15 (REDEEMEDQUANTITY through
					' PAIDAMOUNT), then 26 (BusinessDay). The order of the Case blocks does not
					' matter, but changing which index feeds a case shifts the columns.
					For i As Integer = 0 To UBound(redemptionLine)
						' construct the insert sql
						Select Case i
							Case 26 'other date
								' The summary insert has no BusinessDay column, so nothing is
								' appended for it.
								If redemptionLine(21) = tempProfileNumber Then
									Continue For
								Else
									If Regex.IsMatch(redemptionLine(26), "^\d{8}$") Then
										sqlSB.Append(",'" & Me.FormatDateFromFile(redemptionLine(26)) & " 00:00:00.000'") ' note this date always comes in at midnight, but the time is the typical value of a transaction
									Else
										sqlSB.Append(", NULL") ' BZ 2316 because the other date comes NULL sometimes, and there is nothing in the QUALATIA file spec to tell us to allow a default date for this field, we need to force it to a SQL NULL
									End If
								End If

							Case 17 'issuance
								' A trimmed value of "123 456" yields "123". An empty value gives
								' IndexOf -1 and so stays empty.
								If redemptionLine(i).IndexOf(" ") > 0 Then 'if there are two values, grab the part prior to the space 
									issuance = Left((redemptionLine(i)), redemptionLine(i).IndexOf(" "))
								ElseIf redemptionLine(i).IndexOf(" ") = -1 Then ' if there is no space, use the entire value
									issuance = redemptionLine(i)
								Else
									issuance = ""
								End If
								If IsNumeric(issuance) Then
									sqlSB.Replace("{Issuance}", issuance)
								Else
									' A non-numeric issuance becomes 0, so the lookup runs against
									' issuance number 0 rather than failing.
									sqlSB.Replace("{Issuance}", 0)
								End If

							Case 8, 14, 15 'tax, subtotal, total
								' Inserts a decimal point before the last two digits, so "12345"
								' becomes 123.45. A value shorter than two characters makes Insert
								' throw, which rolls back the whole file.
								sqlSB.Append("," & ParseFileNumber(redemptionLine(i).Insert(redemptionLine(i).Length - 2, ".")).ToString(CultureInfo.InvariantCulture))

							Case 13 'quantity
								' Parsing allows only a leading sign and a decimal point. An empty
								' field throws FormatException.
								sqlSB.Append("," & ParseFileNumber(redemptionLine(i)).ToString(CultureInfo.InvariantCulture))

							Case 9 'paid date
								' Joins the date field with the next field as the time. For
								' example, "13452007" becomes 13:45:20.07, split as hours,
								' minutes, seconds and hundredths. CDate reads the text with the
								' thread's current culture.
								date_record_encountered = CDate(Me.FormatDateFromFile(redemptionLine(i)) & " " & Left(redemptionLine(i + 1), 2) & ":" & Mid(redemptionLine(i + 1), 3, 2) & ":" & Mid(redemptionLine(i + 1), 5, 2) & "." & Right(redemptionLine(i + 1), 2))
								sqlSB.Replace("{PaidDate}", date_record_encountered.ToString("MM/dd/yyyy HH:mm:ss.ff"))

							Case 1, 2, 3, 5, 6, 7, 12 'field trans code, file date, retailer num, trans Time Stamp, cat, sub cat, UPC_UPLU_Number
								' Quotes are doubled before the value is placed inside SQL
								' literals. The same escaped values fill the category placeholders
								' used by the distribution item lookup.
								sqlSB.Append(",'" & redemptionLine(i).Replace("'", "''") & "'")
								If i = 6 Then
									cat = redemptionLine(i)
									sqlSB.Replace("{Cat}", cat.Replace("'", "''"))
								End If
								If i = 7 Then
									subcat = redemptionLine(i)
									sqlSB.Replace("{SubCat}", subcat.Replace("'", "''"))
								End If

							Case Else
						End Select
					Next
					' Closes the VALUES list. The first matched food instrument ID is used, or 0
					' when none matched, followed by the batch user, timestamps and the escaped
					' file name.
					sqlCmd.CommandText = sqlSB.ToString & _
						",IsNull((Select Top 1 FIID From @FIList),0),'BATCHUSER',GETDATE(),'BATCHUSER',GETDATE(),'" & CDS_Version.Replace("'", "''") & "');"
					' ExecuteScalar returns the first result set, which is the COUNT(*) of
					' @FIList, because the insert into the table variable returns no rows. A count
					' of 0 still inserts the redeemed row, but the paid date update is skipped.
					quantity = CInt(sqlCmd.ExecuteScalar())
					If quantity > 1 Then
						mWarnings.AppendLine("Warning: There were multiple FoodInstrumentID's related to the specified record: " & _
						 "EBTISSUANCENBR(" & issuance & "), Category(" & cat & "), SubCategory(" & subcat & ").")
					End If
				Else
					reader.ReadLine()
				End If
			End While
			reader.Close()
			reader.Dispose()

			' commit transaction if necessary
			If begunTrans AndAlso sqlCmd.Connection.State = ConnectionState.Open Then
				sqlCmd.CommandText = "COMMIT TRANSACTION;"
				sqlCmd.ExecuteNonQuery()
				begunTrans = False
			End If

			' now insert sum table records
			Me.InsertAggregatedTableRecords()

			' move the file if necessary
			If Not IsNothing(Me.ArchiveFilePath) Then
				If Not Directory.Exists(Path.GetDirectoryName(Me.ArchiveFilePath)) Then
					Directory.CreateDirectory(Path.GetDirectoryName(Me.ArchiveFilePath))
				End If
				' File.Move does not overwrite, so an existing archive copy is deleted first.
				If File.Exists(Me.ArchiveFilePath) Then
					File.Delete(Me.ArchiveFilePath)
				End If
				File.Move(Me.ImportFilePath, Me.ArchiveFilePath)
			End If

		Catch ex As Exception
			'roll back transaction if necessary
			If begunTrans AndAlso sqlCmd.Connection.State = ConnectionState.Open Then
				sqlCmd.CommandText = "ROLLBACK TRANSACTION;"
				sqlCmd.ExecuteNonQuery()
			End If
			Throw ex
		Finally
			If reader IsNot Nothing Then reader.Close()
			' The base class connection is closed and disposed on every path after the Try,
			' including success.
			sqlCmd.Connection.Close()
			sqlCmd.Connection.Dispose()
		End Try

	End Sub


	''' <summary>
	''' Runs on DBHelper's connection rather than SQLConnection. The connection is closed afterwards
	''' only when DBHelper has no open transaction.
	''' </summary>
	Private Sub InsertAggregatedTableRecords()
		Dim insertAggregatedSQL As String
		Try
			insertAggregatedSQL = Me.GetAggregateTableSQL()
			DBHelper.ExecuteNonQuery(insertAggregatedSQL)
		Finally
			If (Not DBHelper.inTransaction) AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then DBHelper.DatabaseConnection.Close()
		End Try
	End Sub

	''' <summary>
	''' Builds a T-SQL cursor script that copies this file's redeemed rows into the aggregated table
	''' in purchase date order. Reversal code 411 removes an earlier 305 row, code 903 is skipped,
	''' and credit coupons and adjustments are stored as negative amounts.
	''' </summary>
	Private Function GetAggregateTableSQL() As String

		Dim sqlSB As StringBuilder = New StringBuilder
		Dim importFileName As String = Path.GetFileName(mFilePath)

		sqlSB.Append("declare @ImportFileName varchar(100) = '{FileName}'   " & vbCrLf)
		sqlSB.Append("   " & vbCrLf)
		sqlSB.Append("BEGIN   " & vbCrLf)
		sqlSB.Append("	DECLARE	@REDEEMEDITEMID	numeric(10,0)   " & vbCrLf)
		sqlSB.Append("	DECLARE	@FOODINSTRUMENTID numeric(10,0)   " & vbCrLf)
		sqlSB.Append("	DECLARE	@FOODCATEGORYCD char(2)   " & vbCrLf)
		sqlSB.Append("	DECLARE @FOODSUBCATEGORYCD char(3)   " & vbCrLf)
		sqlSB.Append("	DECLARE @DISTRIBUTIONITEMID numeric(10,0)   " & vbCrLf)
		sqlSB.Append("	DECLARE @REDEEMEDQUANTITY numeric(7,0)   " & vbCrLf)
		sqlSB.Append("	DECLARE @UPCCD varchar(20)   " & vbCrLf)
		sqlSB.Append("	DECLARE @UPCPACKAGESIZEUNITS numeric(7,0)   " & vbCrLf)
		sqlSB.Append("	DECLARE @CLAIMAMOUNT numeric(7,2)   " & vbCrLf)
		sqlSB.Append("	DECLARE @PAIDAMOUNT numeric(7,2)   " & vbCrLf)
		sqlSB.Append("	DECLARE @CARDNUMBER varchar(16)   " & vbCrLf)
		sqlSB.Append("	DECLARE @PURCHASEDATE datetime   " & vbCrLf)
		sqlSB.Append("	DECLARE @VENDORID varchar(7)   " & vbCrLf)
		sqlSB.Append("	DECLARE @TRANSACTIONCODE varchar(10)   " & vbCrLf)
		sqlSB.Append("	DECLARE @UPCQuantity numeric(5,3)  " & vbCrLf)
		sqlSB.Append("	DECLARE @TransactionType varchar(2)   " & vbCrLf)
		sqlSB.Append("	DECLARE @FileName varchar(100) " & vbCrLf)
		sqlSB.Append("	DECLARE @BusinessDay datetime  " & vbCrLf)
		sqlSB.Append("	   " & vbCrLf)
		sqlSB.Append("	/*Create cursor*/   " & vbCrLf)
		sqlSB.Append("	DECLARE redeemed_cursor CURSOR FOR     " & vbCrLf)
		sqlSB.Append("	SELECT RED.REDEEMEDITEMID,RED.FOODINSTRUMENTID,RED.FOODCATEGORYCD,RED.FOODSUBCATEGORYCD,RED.DISTRIBUTIONITEMID   " & vbCrLf)
		sqlSB.Append("	  ,RED.REDEEMEDQUANTITY,RED.UPCCD,RED.UPCPACKAGESIZEUNITS,RED.CLAIMAMOUNT,RED.PAIDAMOUNT,RED.CARDNUMBER   " & vbCrLf)
		sqlSB.Append("	  ,RED.PURCHASEDATE,RED.VENDORID,RED.TRANSACTIONCODE, ISNULL(UPC.QUANTITY,0), RED.TRANSACTIONTYPE, RED.FILENAME  " & vbCrLf)
		sqlSB.Append("	  ,RED.BusinessDay  " & vbCrLf)
		sqlSB.Append("	FROM dbo.FOODINSTRUMENTITEMREDEEMED RED   " & vbCrLf)
		sqlSB.Append("	LEFT OUTER JOIN dbo.EBTAUTHORIZEDUPC UPC ON CAST(UPC.UPCCD as bigint) = CAST(RED.UPCCD as bigint)   " & vbCrLf)
		' Only rows with a BusinessDay are aggregated. Those come from the non-summary branch with
		' an 8-digit other date, because the summary insert never writes one.
		sqlSB.Append("	WHERE RED.FILENAME = @ImportFilename AND RED.BusinessDay IS NOT NULL " & vbCrLf)
		sqlSB.Append("	ORDER BY RED.PURCHASEDATE         " & vbCrLf)
		sqlSB.Append("  " & vbCrLf)
		sqlSB.Append("	OPEN redeemed_cursor      " & vbCrLf)
		sqlSB.Append("	   " & vbCrLf)
		sqlSB.Append("	FETCH NEXT FROM redeemed_cursor INTO @REDEEMEDITEMID,@FOODINSTRUMENTID,@FOODCATEGORYCD,   " & vbCrLf)
		sqlSB.Append("		@FOODSUBCATEGORYCD,@DISTRIBUTIONITEMID,@REDEEMEDQUANTITY,@UPCCD,@UPCPACKAGESIZEUNITS,   " & vbCrLf)
		sqlSB.Append("		@CLAIMAMOUNT,@PAIDAMOUNT,@CARDNUMBER,@PURCHASEDATE,@VENDORID,@TRANSACTIONCODE,@UPCQuantity,  " & vbCrLf)
		sqlSB.Append("		@TransactionType, @FileName, @BusinessDay   " & vbCrLf)
		sqlSB.Append("		   " & vbCrLf)
		sqlSB.Append("	DECLARE @x int = 0   " & vbCrLf)
		sqlSB.Append("	 " & vbCrLf)
		sqlSB.Append("	/*Clear out table data in case of a re-run*/ " & vbCrLf)
		' Placed outside the loop, so this delete runs even when the cursor returns no rows,
		' making a re-run start from an empty set for this file.
		sqlSB.Append("	DELETE FROM dbo.FOODINSTRUMENTITEMREDEEMED_AGGREGATED WHERE FILENAME = @ImportFilename " & vbCrLf)
		sqlSB.Append("	   " & vbCrLf)
		sqlSB.Append("	WHILE @@FETCH_STATUS = 0      " & vbCrLf)
		sqlSB.Append("	BEGIN      " & vbCrLf)
		sqlSB.Append("		   IF @TRANSACTIONCODE = '411'    " & vbCrLf)

		sqlSB.Append("			 BEGIN /* Delete reversed transactions */		   " & vbCrLf)
		sqlSB.Append("				   " & vbCrLf)
		sqlSB.Append("				DELETE FROM dbo.FOODINSTRUMENTITEMREDEEMED_AGGREGATED  " & vbCrLf)
		sqlSB.Append("				/* Get the max redeemed ID with matching values that has a purchase date before the reversal.   " & vbCrLf)
		sqlSB.Append("				   This makes sure the record has already been inserted into the temp table, because the cursor   " & vbCrLf)
		sqlSB.Append("				   is ordered by purchase date */   " & vbCrLf)
		' Ordering the cursor by purchase date ensures the 305 row being reversed was inserted
		' before its 411 arrives. Taking the highest REDEEMEDITEMID removes only one match when
		' several are identical.
		sqlSB.Append("			    WHERE REDEEMEDITEMID = (select MAX(REDEEMEDITEMID)    " & vbCrLf)
		sqlSB.Append("									    from dbo.FOODINSTRUMENTITEMREDEEMED_AGGREGATED    " & vbCrLf)
		sqlSB.Append("									    where UPCCD = @UPCCD   " & vbCrLf)
		' Stored credit amounts are flipped back for the comparison. For example, a credit coupon
		' stored as -2.50 compares as 2.50 against a reversal whose raw paid amount is 2.50.
		sqlSB.Append("									    and CASE WHEN (TRANSACTIONTYPE = 'CR' )THEN - PAIDAMOUNT ELSE PAIDAMOUNT END = @PAIDAMOUNT" & vbCrLf)
		sqlSB.Append("									    and VENDORID = @VENDORID   " & vbCrLf)
		sqlSB.Append("									    and CARDNUMBER = @CARDNUMBER   " & vbCrLf)
		sqlSB.Append("									    and PURCHASEDATE < @PURCHASEDATE   " & vbCrLf)
		sqlSB.Append("									    and TRANSACTIONCODE='305')   " & vbCrLf)
		sqlSB.Append("					   " & vbCrLf)
		sqlSB.Append("			 END /* END: Delete reversed transactions. */	   " & vbCrLf)
		sqlSB.Append("		   ELSE 	   " & vbCrLf)
		sqlSB.Append("			 BEGIN     " & vbCrLf)
		sqlSB.Append("			     " & vbCrLf)
		sqlSB.Append("		       IF @TRANSACTIONCODE <> '903'    " & vbCrLf)
		sqlSB.Append("		            /* Don't process records where TransactionCode = 903 */	   " & vbCrLf)
		sqlSB.Append("			     BEGIN	/* Insert record(s) into temp table. */			      " & vbCrLf)
		sqlSB.Append("	  		        /* Account for coupons (cat=99) and adjustments(trans code=103) using the CRDBIndicator */  " & vbCrLf)
		' The negation here is what the CASE in the reversal lookup undoes.
		sqlSB.Append("			        IF (@FOODCATEGORYCD='99' OR @TRANSACTIONCODE='103') AND @TransactionType = 'CR'   " & vbCrLf)
		sqlSB.Append("			          BEGIN  " & vbCrLf)
		sqlSB.Append("					    SET @PAIDAMOUNT = -@PAIDAMOUNT  " & vbCrLf)
		sqlSB.Append("				      END  " & vbCrLf)
		sqlSB.Append("				        " & vbCrLf)
		sqlSB.Append("				    INSERT INTO dbo.FOODINSTRUMENTITEMREDEEMED_AGGREGATED(REDEEMEDITEMID,FOODINSTRUMENTID,FOODCATEGORYCD,   " & vbCrLf)
		sqlSB.Append("					    FOODSUBCATEGORYCD,DISTRIBUTIONITEMID,REDEEMEDQUANTITY,UPCCD,UPCPACKAGESIZEUNITS,   " & vbCrLf)
		sqlSB.Append("					    CLAIMAMOUNT,PAIDAMOUNT,CARDNUMBER,PURCHASEDATE,VENDORID,  " & vbCrLf)
		sqlSB.Append("					    TRANSACTIONCODE,TransactionType, FILENAME, BusinessDay)   " & vbCrLf)
		sqlSB.Append("				    VALUES(@REDEEMEDITEMID,@FOODINSTRUMENTID,@FOODCATEGORYCD,   " & vbCrLf)
		sqlSB.Append("					    @FOODSUBCATEGORYCD,@DISTRIBUTIONITEMID,@REDEEMEDQUANTITY,@UPCCD,@UPCPACKAGESIZEUNITS,   " & vbCrLf)
		sqlSB.Append("					    @CLAIMAMOUNT,@PAIDAMOUNT,@CARDNUMBER,@PURCHASEDATE,@VENDORID,  " & vbCrLf)
		sqlSB.Append("					    @TRANSACTIONCODE,@TransactionType,@FileName,@BusinessDay)		      " & vbCrLf)
		sqlSB.Append("			     END	/* Insert record(s) into temp table. */			      " & vbCrLf)
		sqlSB.Append("			      " & vbCrLf)
		sqlSB.Append("				  " & vbCrLf)
		sqlSB.Append("			 END /* END: Insert record into temp table. */			   " & vbCrLf)
		sqlSB.Append("   " & vbCrLf)
		sqlSB.Append("		   FETCH NEXT FROM redeemed_cursor INTO @REDEEMEDITEMID,@FOODINSTRUMENTID,@FOODCATEGORYCD,   " & vbCrLf)
		sqlSB.Append("			@FOODSUBCATEGORYCD,@DISTRIBUTIONITEMID,@REDEEMEDQUANTITY,@UPCCD,@UPCPACKAGESIZEUNITS,   " & vbCrLf)
		sqlSB.Append("			@CLAIMAMOUNT,@PAIDAMOUNT,@CARDNUMBER,@PURCHASEDATE,@VENDORID,@TRANSACTIONCODE,@UPCQuantity,  " & vbCrLf)
		sqlSB.Append("			@TransactionType,@FileName,@BusinessDay " & vbCrLf)
		sqlSB.Append("	END      " & vbCrLf)
		sqlSB.Append("	    " & vbCrLf)
		sqlSB.Append("	CLOSE redeemed_cursor      " & vbCrLf)
		sqlSB.Append("	DEALLOCATE redeemed_cursor    " & vbCrLf)
		sqlSB.Append("	   " & vbCrLf)
		sqlSB.Append("END  " & vbCrLf)

		' The file name is escaped for the single-quoted literal and declared as varchar(100).
		sqlSB.Replace("{FileName}", importFileName.Replace("'", "''"))

		Return sqlSB.ToString

	End Function

	''' <summary>
	''' Expects yyyyMMdd text and returns it as MM/dd/yyyy. It takes characters 5 and 6 as the
	''' month, the last two as the day and the first four as the year. Input shorter than six
	''' characters throws.
	''' </summary>
	Private Function FormatDateFromFile(ByRef fileDateString As String) As String
		Return fileDateString.Substring(4, 2) & "/" & Right(fileDateString, 2) & "/" & Left(fileDateString, 4)
	End Function

	''' <summary>
	''' Uses InvariantCulture so the decimal point is always "." whatever the server's culture.
	''' Grouping separators and exponents are rejected.
	''' </summary>
	Private Function ParseFileNumber(ByVal fileNumberString As String) As Decimal
		Return Decimal.Parse(fileNumberString, NumberStyles.AllowLeadingSign Or NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture)
	End Function


End Class
