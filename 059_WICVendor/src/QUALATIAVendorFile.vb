' Builds a fixed-width vendor export text from a typed dataset: an HD header, one DT line for each
' VendorFile row that has a deactivation date, and a TR trailer with the count of DT lines. The
' transaction time is stamped once in the constructor, so header and trailer match. LoadDataset
' runs a stored procedure for the batch ID and merges the returned tables into mDS, which
' GetFileContents then reads.
Imports Wic.Common
Imports System.Data
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Text
Imports System.Threading

Public Class QUALATIAVendorFile
    Inherits BusinessManagerBase

#Region " Class Member Declarations "

    Private mDS As dsQUALATIAVendorFile
    Private mUserID As String
    Private mtransactionDateTime As String
    Private mBatchID As String

    Public Property VendorFileDataSet() As dsQUALATIAVendorFile
        Get
            Return mDS
        End Get
        Set(ByVal Value As dsQUALATIAVendorFile)
            mDS = Value
        End Set
    End Property

    Public Property UserID() As String
        Get
            Return mUserID
        End Get
        Set(ByVal Value As String)
            mUserID = Value
        End Set
    End Property

#End Region

    Public Sub New(ByVal QUALATIAVendorFileDataset As dsQUALATIAVendorFile, _
                   ByVal BatchID As String, _
         Optional ByVal PopulateFromDB As Boolean = False)

        mDS = QUALATIAVendorFileDataset
        mBatchID = BatchID
        ' Sixteen digits down to hundredths of a second; a time of 14:05:09.37 gives the last
        ' eight digits 14050937.
        mtransactionDateTime = Now.ToString("yyyyMMddHHmmssff")
        If PopulateFromDB AndAlso Not IsNothing(QUALATIAVendorFileDataset) Then
            LoadDataset()
        End If
    End Sub

    ''' <summary>
    ''' Cuts Value to Length characters, then pads with spaces on the right: with Length 5,
    ''' "ABCDEFG" gives "ABCDE" and "AB" gives "AB   ".
    ''' </summary>
    Private Function FixLength(ByRef Value As String, ByVal Length As Integer) As String
        Dim sTemp As String
        sTemp = Left(Value, Length)
        FixLength = sTemp.PadRight(Length)
    End Function

    Public Function GetFileContents() As String
        Dim fileContents As New StringBuilder
        Dim transactionType As String = ""
        Dim ctlnm As String = ""

        ' With no header row, the type and control fields stay empty and the header is still
        ' written, filled with spaces.
        If mDS.HeaderTable.Rows.Count > 0 Then
            transactionType = mDS.HeaderTable(0).TransactionType
            ctlnm = mDS.HeaderTable(0).WICProgramID
        End If

        fileContents.Append("HD" & FixLength(transactionType, 8) & mtransactionDateTime)
        fileContents.Append("{CTLNM}" & ctlnm.PadRight(2, " "))
        fileContents.Append("".PadRight(312, " ") & "0000")
        fileContents.Append(vbCrLf)
        Dim i As Integer
        Dim detailCount As Integer = 0
        For i = 0 To mDS.VendorFile.Rows.Count - 1
            With mDS.VendorFile(i)
                ' Rows without a deactivation date are skipped and not counted in the trailer.
                If Not .IsDeactivationDateNull Then
                    ' PadLeft and PadRight only lengthen: vendor ID "123" becomes "0000123", but
                    ' one longer than 7 characters is written whole. Zips pad with zeros on the
                    ' right, so "60601" becomes "606010000".
                    fileContents.Append("DT" & .ActionCode & .VendorID.PadLeft(7, "0"))
                    fileContents.Append(FixLength(.TradeName, 20) & .PeerGroup.PadLeft(2, "0") & FixLength("", 4))
                    fileContents.Append(FixLength(.SiteAddress1, 25) & FixLength(.SiteAddress2, 25) & FixLength(.SiteCity, 25))
                    fileContents.Append(FixLength(.SiteState, 2) & .SiteZip.PadRight(9, "0") & FixLength(.CorporateName, 20))
                    fileContents.Append(FixLength(.ContactName, 20) & FixLength(.MailingAddress1, 25) & FixLength(.MailingAddress2, 25))
                    fileContents.Append(FixLength(.MailingCity, 25) & FixLength(.MailingState, 2) & .MailingZipCode.PadRight(9, "0"))
                    fileContents.Append(.Telephone.PadRight(10, "0") & .ContactPhone.PadRight(10, "0") & .ProfileNumber.PadRight(9, "0"))
                    fileContents.Append(FixLength(.NIT, 6) & "60631600" & .EffectiveDate.ToString("yyyyMMdd"))
                    fileContents.Append(.DeactivationDate.ToString("yyyyMMdd").PadRight(8, "0") & FixLength(.CommissaryFlag, 1) & FixLength(.APLType, 1) & FixLength("", 36))

                    fileContents.Append("0000")
                    fileContents.Append(vbCrLf)
                    detailCount += 1
                End If
            End With
        Next

        ' No line break follows the trailer, so the text ends right after its closing zeros; a
        ' count of 42 is written as 000042.
        fileContents.Append("TR" & FixLength(transactionType, 8) & mtransactionDateTime & "{CTLNM}")

        ' The count is of the detail lines written above.
        fileContents.Append(detailCount.ToString.PadLeft(6, "0") & "".PadRight(308, " ") & "0000")

        Return fileContents.ToString
    End Function

    Public Sub LoadDataset()
        Dim aDataAdapter As New SqlDataAdapter
        Dim aDataSet As New DataSet
        Dim i As Integer

        If IsNothing(mDS) Then mDS = New dsQUALATIAVendorFile

        Try
            ' The user name falls back to BATCHUSER when the current principal's name is blank.
            mUserID = Thread.CurrentPrincipal.Identity.Name.ToString
            If mUserID.Trim.Length = 0 Then mUserID = "BATCHUSER"

            aDataAdapter.SelectCommand = New SqlCommand
            With aDataAdapter.SelectCommand
                .Connection = SQLConnection
                .CommandType = CommandType.StoredProcedure
                .CommandText = "GetQUALATIAVendorExportList"
                .Parameters.AddWithValue("@BatchID", mBatchID)
            End With
            aDataAdapter.Fill(aDataSet)
            ' Tables are merged by index, so the procedure's result sets must come back in the
            ' same order as the typed dataset's tables, and no more of them than it has.
            For i = 0 To aDataSet.Tables.Count - 1
                mDS.Tables(i).Merge(aDataSet.Tables(i))
            Next
        Catch ex As Exception
            Throw (ex)
        Finally
            ' Closes and disposes the base class connection only when it is still open after the
            ' fill.
            With SQLConnection
                If Not IsNothing(SQLConnection) AndAlso .State = ConnectionState.Open Then
                    .Close()
                    .Dispose()
                End If
            End With
            aDataSet.Dispose()
            aDataAdapter.Dispose()
        End Try
    End Sub
End Class
