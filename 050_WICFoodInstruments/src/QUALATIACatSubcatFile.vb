Imports System.Text
Imports Wic.Common
''' <summary>
''' Builds the category/subcategory file as fixed-width text: a header, one detail record per
''' dataset row, and a trailer.
''' </summary>
Public Class QUALATIACatSubcatFile
    Inherits BusinessManagerBase
    Public Const ActivateCatSubcatCD As String = "01"

    Private ds As dsQUALATIACatSubcatFile
    Private mUserID As String
    Private mConnectionInfo As New Ralrivel.PrineTix.QUALATIAConnectionInfo(New Ralrivel.PrineTix.dsQUALATIAConnectionInfo)

    Public Property DataSet() As dsQUALATIACatSubcatFile
        Get
            Return ds
        End Get
        Set(ByVal value As dsQUALATIACatSubcatFile)
            ds = value
        End Set
    End Property

    Public Property UserID() As String
        Get
            Return mUserID
        End Get
        Set(ByVal value As String)
            mUserID = value
        End Set
    End Property

    ''' <summary>
    ''' Default constructor initializes a new dataset object
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal QUALATIACatSubcatFileDataset As dsQUALATIACatSubcatFile)
        ds = QUALATIACatSubcatFileDataset
    End Sub

    ''' <summary>
    ''' Outputs the cat-subcat file for qualatia
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetCatSubcatFileText() As String

        Dim catsubcatRec As dsQUALATIACatSubcatFile.CatSubcatFileRow
        Dim fileText As New StringBuilder
        Dim emptyString As String = ""

        'BEGIN P5299-12 - "CA EBT vendor change from EDS to QUALATIA-FIDELITY Deletion of vendor specific requirement"
        'get the actual new transaction type from the database.  CA uses both 11 and 21 and thus we require the 
        'database to keep track of which one is currently being used.
        Dim transactionType As String
        'END P5299-12

        Dim nit As String
        Dim profileNumber As String
        Dim wicProgramID As String

        ' Connection settings are reloaded on every call, so the header and trailer reflect the
        ' current database values.
        mConnectionInfo.LoadConnectionInfo()
        wicProgramID = mConnectionInfo.WICProgramID
        nit = mConnectionInfo.NIT
        profileNumber = mConnectionInfo.ProfileNumber
        transactionType = mConnectionInfo.CatSubcatTransactionType

        Dim sSeqNo As String = DateTime.Now.ToString("yyyyMMddHHmmssff")

        Dim rowSeqNo As Integer

        ' The trailer count is the row count taken before the loop. Every row produces exactly one
        ' detail record, so the two agree.
        rowSeqNo = ds.CatSubcatFile.Rows.Count

        'File Header
        fileText.Append("HD" + transactionType.PadRight(8, " "c) + sSeqNo + "{CTLNM}" & wicProgramID)
        fileText.Append(emptyString.PadRight(122, " "c) & "0000" & vbCrLf)

        For Each catsubcatRec In ds.CatSubcatFile.Rows

            ' Runs before any column is read, because the padding calls below would throw on a
            ' null string.
            catsubcatRec.FixNullColumns()

            fileText.Append("DT" & catsubcatRec.ActionCode.PadLeft(2, "0"c) & emptyString.PadRight(5, " "c) & catsubcatRec.CategoryNumber.PadLeft(2, "0"c))
            fileText.Append(catsubcatRec.SubcategoryNumber.PadLeft(3, "0"c))
            fileText.Append(FixLength(catsubcatRec.UnitOfMeasure, 3))
            fileText.Append(FixLength(catsubcatRec.ShoppingListDescription, 42))
            fileText.Append(catsubcatRec.RebateFlag)
            ' The dates are appended exactly as stored, so their text must already be the width
            ' this record expects.
            fileText.Append(nit.PadRight(6, " "c) & catsubcatRec.ExpireDate & profileNumber & " " & catsubcatRec.EffectiveDate)
            'BEGIN P5299-12- do this to force good len to be filled completely
            fileText.Append(emptyString.PadRight(60, " "c))
            ' This filler and the 60 spaces before it keep the description fields at their fixed
            ' positions.
            fileText.Append(emptyString.PadRight(4, " "c))
            'END P5299-12
            'FixLength for category and subcat desc
            fileText.Append(FixLength(catsubcatRec.CategoryLongDesc, 50))
            fileText.Append(FixLength(catsubcatRec.CategoryShortDesc, 20))
            fileText.Append(FixLength(catsubcatRec.SubCatLongDesc, 50))

            'BEGIN P5299-11
            'Take out extra seq number and extra 66 whitespaces for each record
            fileText.Append("0000")
            fileText.Append(vbCrLf)
        Next
        'END P5299-11

        'File Trailer
        fileText.Append("TR" + transactionType.PadRight(8, " "c) + sSeqNo + "{CTLNM}")
        fileText.Append(rowSeqNo.ToString.PadLeft(6, "0"c))
        fileText.Append(emptyString.PadRight(118, " "c))
        fileText.Append("0000")

        Return fileText.ToString

    End Function

    ''' <summary>
    ''' Returns string at specified length padded with spaces
    ''' </summary>
    ''' <param name="text"></param>
    ''' <param name="Length"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function FixLength(ByVal text As String, ByVal Length As Integer) As String
        ' Truncates or right-pads text to exactly Length characters. A null text throws here.
        If text.Length > Length Then
            text = text.Substring(0, Length)
            Return text
        Else
            Return text.PadRight(Length, " "c)
        End If
    End Function

    ''' <summary>
    ''' Same update as the product list, but for the CatSubcatLastTransmitDate setting.
    ''' </summary>
    Public Sub UpdateCatSubcatLastTransmitDate()
        Try
            DBHelper.ExecuteNonQuery("update dbo.EBTCONNECTIONINFO set VALUE = convert(varchar,GetDate()), MODIFYDTTM=GETDATE() where NAME = 'CatSubcatLastTransmitDate'")
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Fills the file's rows from the stored procedure GetQUALATIACatSubcatExportList, as the vendor export file does: only the rows changed
    ''' since the last transmission when changesOnly is set. The user id of the run (BATCHUSER when none) signs the file.
    ''' </summary>
    Public Sub LoadCatSubcatFile(ByVal changesOnly As Boolean)
        mUserID = System.Threading.Thread.CurrentPrincipal.Identity.Name
        If mUserID.Trim.Length = 0 Then mUserID = "BATCHUSER"
        Dim command As New SqlClient.SqlCommand("GetQUALATIACatSubcatExportList", DirectCast(DBHelper.DatabaseConnection, SqlClient.SqlConnection), DirectCast(DBHelper.Transaction, SqlClient.SqlTransaction))
        command.CommandType = CommandType.StoredProcedure
        command.Parameters.AddWithValue("@ChangesOnly", If(changesOnly, "Y", "N"))
        Try
            Using adapter As New SqlClient.SqlDataAdapter(command)
                adapter.Fill(ds.CatSubcatFile)
            End Using
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

End Class
