Imports DRALENIA.BPDS.DataAccess
Imports System.Text
Imports Wic.Common

''' <summary>
''' Builds the approved product list as fixed-width text: one header record, one detail record per
''' UPC/PLU, and one trailer. Each detail record can hold up to 21 peer group prices.
''' </summary>
Public Class JPMAPLFile
    Inherits BusinessManagerBase
    Public Const ActivateUPCCD As String = "01"
    Public Const DeactivateUPCCD As String = "02"
    Public Const UPCIndicator As String = "UPC"
    Public Const PLUIndicator As String = "PLU"

    Private ds As dsJPMAPLFile

    Private mUserID As String
    Private mConnectionInfo As New Ralrivel.PrineTix.QUALATIAConnectionInfo(New Ralrivel.PrineTix.dsQUALATIAConnectionInfo)

    Public Property DataSet() As dsJPMAPLFile
        Get
            Return ds
        End Get
        Set(ByVal value As dsJPMAPLFile)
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
    Public Sub New(ByVal JPMAPLFileDataset As dsJPMAPLFile)
        ds = JPMAPLFileDataset
    End Sub

    ''' <summary>
    ''' Build the content of the file
    ''' </summary>
    ''' <returns>String in file format as expected by QUALATIA</returns>
    ''' <remarks></remarks>
    Public Function GetAPLFileText() As String
        Dim fileText As New StringBuilder

        Dim emptyString As String = ""

        'BEGIN P5299-12 - "CA EBT vendor change from EDS to QUALATIA-FIDELITY Deletion of vendor specific requirement"
        'get the actual new transaction type from the database.  CA uses both 11 and 21 and thus we require the 
        'database to keep track of which one is currently being used.
        Dim transactionType As String = mConnectionInfo.APLTransactionType
        'END P5299-12

        Dim nit As String
        Dim profileNumber As String
        Dim wicProgramID As String = mConnectionInfo.WICProgramID
        nit = mConnectionInfo.NIT
        profileNumber = mConnectionInfo.ProfileNumber


        Dim rowCounter As Integer
        Dim productRowCounter As Integer
        'End P2245-01 - "CA Fidelity changes for UPC/PLU Deactivation"

        Dim j As Integer
        Dim i As Integer
        Dim peerGroupID As String

        Dim peerGroupMaxPrice As String

        Dim theRow As dsJPMAPLFile.APLFileRow
        Dim unitOfMeasure As String
        Dim UPCLenPadded As String

        ' The same 16-digit timestamp, precise to hundredths of a second, goes into both the
        ' header and the trailer, so the two always match.
        Dim fileSequenceNumber As String = DateTime.Now.ToString("yyyyMMddHHmmssff")
        'P3659 as suggested by Fidelity change twicProgramID to 4 characters - begin
        'File Header
        fileText.Append("HD" + transactionType.PadRight(8, " "c) + fileSequenceNumber + "{CTLNM}" & wicProgramID)
        'P3659 as suggested by Fidelity change twicProgramID to 4 characters - end
        fileText.Append(emptyString.PadRight(392, " "c) & "0000" & vbCrLf)

        For rowCounter = 0 To ds.APLFile.Rows.Count - 1
            theRow = ds.APLFile.Rows(rowCounter)

            If theRow.UnitOfMeasure.Length > 3 Then
                ' Longer units of measure are cut to 3 characters so the fields after them keep
                ' their positions.
                unitOfMeasure = theRow.UnitOfMeasure.Substring(0, 3).PadRight(3, " "c)
            Else
                unitOfMeasure = theRow.UnitOfMeasure.PadRight(3, " "c)
            End If

            'P3659 as suggested by Fidelity pad the right of UPCLenPadded with specified characters - begin
            If theRow.UPCPLUNumber.Length > theRow.UPCLength Then
                ' Keeps the rightmost UPCLength characters. For example, "0012345678905" with
                ' UPCLength 12 gives "012345678905". Shorter values are zero-padded on the left,
                ' so "12345" with length 8 gives "00012345".
                UPCLenPadded = theRow.UPCPLUNumber.Substring(theRow.UPCPLUNumber.Length - theRow.UPCLength, theRow.UPCLength)
            Else
                UPCLenPadded = theRow.UPCPLUNumber.PadLeft(theRow.UPCLength, "0"c)
            End If
            'P3659 as suggested by Fidelity pad the right of UPCLenPadded with specified characters - end

            'P3659 as suggested by Fidelity change twicProgramID to 17 characters - begin
            fileText.Append("DT" & theRow.ActionCode.PadLeft(2, "0"c) & theRow.UPCPLUIndicator & UPCLenPadded.PadRight(17, " "c))
            'P3659 as suggested by Fidelity change twicProgramID to 17 characters - end
            'BEGIN P5299-12 - changed to pad the unit of measure 3 characters
            fileText.Append(theRow.ProductDescription.PadRight(42, " "c).Substring(0, 42) & unitOfMeasure)
            'END P5299-12
            'P3659 as suggested by Fidelity pad the right of ManualAuthHoldInd and insert "0" into positions Category, Subcategory and Quantity - begin
            fileText.Append(theRow.ManualAuthHoldInd & theRow.Category.PadLeft(2, "0"c) & theRow.Subcategory.PadLeft(3, "0"c) & theRow.Quantity.Replace(".", "").PadLeft(5, "0"c))
            'END P3659 as suggested by Fidelity
            'Begin Fix defects 2322,2123    
            peerGroupID = ds.APLFile.Rows(rowCounter).Item("PeerGroupID").ToString.PadLeft(2, "0"c)
            ' The price is written as 6 digits with an implied decimal point. For example, 3.5
            ' becomes "3.50", then "350", then "000350". A price of 10000.00 or more gives 7
            ' digits and pushes every later field out of place.
            peerGroupMaxPrice = CDec(ds.APLFile.Rows(rowCounter).Item("PeerGroupMaxPrice")).ToString("0.00").Replace(".", "").PadLeft(6, "0"c)
            fileText.Append(peerGroupID & peerGroupMaxPrice)

            ' j counts the peer group prices written for this UPC. Only consecutive rows with the
            ' same UPCPLUNumber are merged, so the rows must be sorted by UPC. A 22nd matching row
            ' starts a new detail record.
            j = 1
            For i = 1 To 20
                If rowCounter + 1 < ds.APLFile.Rows.Count AndAlso ds.APLFile.Rows(rowCounter + 1).Item("UPCPLUNumber") = theRow.UPCPLUNumber Then
                    peerGroupID = ds.APLFile.Rows(rowCounter + 1).Item("PeerGroupID").ToString.PadLeft(2, "0"c)
                    peerGroupMaxPrice = CDec(ds.APLFile.Rows(rowCounter + 1).Item("PeerGroupMaxPrice")).ToString("0.00").Replace(".", "").PadLeft(6, "0"c)
                    fileText.Append(peerGroupID & peerGroupMaxPrice)
                    j = j + 1
                    ' Moving the loop variable forward makes the outer For skip rows already
                    ' merged here. Next then continues from the advanced value.
                    rowCounter = rowCounter + 1
                Else
                    ' Empty peer group slots are filled with eight zeros, so every record always
                    ' carries exactly 21 slots.
                    fileText.Append(emptyString.PadLeft(8, "0"c))
                End If
            Next
            'End Fix defects 2322,2123    
            'P3659 as suggested by Fidelity ExpDate and EffDate changed - start
            fileText.Append(j.ToString.PadLeft(2, "0"c) & nit.PadRight(6, " "c) & theRow.ExpireDate.ToString("yyyyMMdd"))
            'END changes as suggested by Fidelity
            fileText.Append(profileNumber & theRow.WeightCalculation & theRow.BroadbandFlag & theRow.EffectiveDate.ToString("yyyyMMdd") & theRow.RebateFlag & "00")
            fileText.Append(theRow.UPCLength.ToString.PadLeft(2, "0"c))
            'P3659 as suggested by Fidelity changes in FILLER and RESERVED. Dropped BLANK - begin
            'File Detail
            fileText.Append(emptyString.PadRight(3, " "c) & theRow.APLTypes.ToString.PadRight(10, " "c) & emptyString.PadRight(127, " "c) & "0000" & vbCrLf)
            'P3659 as suggested by Fidelity changes in FILLER and RESERVED. Dropped BLANK - end
            productRowCounter = productRowCounter + 1
        Next

        'File Trailer
        fileText.Append("TR" + transactionType.PadRight(8, " "c) + fileSequenceNumber + "{CTLNM}")
        ' The trailer count is the number of detail records written, not the number of dataset
        ' rows. The two differ whenever rows were merged.
        fileText.Append(productRowCounter.ToString.PadLeft(6, "0"c) & emptyString.PadRight(388, " "c) & "0000")

        Return fileText.ToString

    End Function

    ''' <summary>
    ''' Stores the server's current time, as text, in the APLLastTransmitDate setting. The
    ''' connection is closed only outside a transaction, so a caller's open transaction keeps its
    ''' connection.
    ''' </summary>
    Public Sub UpdateAPLLastTransmitDate()
        Try
            DBHelper.ExecuteNonQuery("update dbo.EBTCONNECTIONINFO set VALUE = convert(varchar,GetDate()), MODIFYDTTM=GETDATE()  where NAME = 'APLLastTransmitDate'")
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Fills the file's rows from the stored procedure GetJPMAPLExportList, as the vendor export file does: only the rows changed
    ''' since the last transmission when changesOnly is set. The user id of the run (BATCHUSER when none) signs the file.
    ''' </summary>
    Public Sub LoadAPLFile(ByVal changesOnly As Boolean)
        mUserID = System.Threading.Thread.CurrentPrincipal.Identity.Name
        If mUserID.Trim.Length = 0 Then mUserID = "BATCHUSER"
        Dim command As New SqlClient.SqlCommand("GetJPMAPLExportList", DirectCast(DBHelper.DatabaseConnection, SqlClient.SqlConnection), DirectCast(DBHelper.Transaction, SqlClient.SqlTransaction))
        command.CommandType = CommandType.StoredProcedure
        command.Parameters.AddWithValue("@ChangesOnly", If(changesOnly, "Y", "N"))
        Try
            Using adapter As New SqlClient.SqlDataAdapter(command)
                adapter.Fill(ds.APLFile)
            End Using
        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub

End Class
