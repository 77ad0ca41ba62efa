#Region "Imports"

Imports System.IO
Imports WIC.Common
Imports WIC.FoodInstruments
Imports DRALENIA.BPDS.Windows.Forms

#End Region

''' <summary>
''' Reads a national UPC/PLU store file, in the fixed-width layout the UPC list exports, and loads
''' its items into the authorized UPCs, either adding to them or replacing them. UPCDataImported
''' tells the caller whether anything was loaded.
''' </summary>
Public Class frmUPCImport
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Constructor"

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region "Declarations"

    Private mUPCDataImported As Boolean
    Private mResourceManager As New ResourceManager

    Private Const FormTitle As String = "Import National UPC File"
    ''' <summary>
    ''' Data records start with D; the header starts with A and the trailer with Z.
    ''' </summary>
    Private Const DataRecordPrefix As String = "D"
    ''' <summary>
    ''' Package size, benefit quantity and price carry two implied decimals.
    ''' </summary>
    Private Const ImpliedDecimals As Double = 100.0

#End Region

#Region "Properties"

    Public ReadOnly Property UPCDataImported() As Boolean
        Get
            Return mUPCDataImported
        End Get
    End Property

#End Region

#Region "Form Event Procedures"

    Private Sub frmUPCImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\RefUtil.chm"
        Try
            Text = FormTitle
            Me.Icon = mResourceManager.GetIcon(4127D)
            chkAppendUPCs.Checked = True
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

#End Region

#Region "Control Event Procedures"

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Try
            Using dialog As New OpenFileDialog
                dialog.Filter = "*.txt|*.txt|*.*|*.*"
                dialog.CheckFileExists = True
                If dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    txtFileName.Text = dialog.FileName
                End If
            End Using
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Cursor = Cursors.WaitCursor
        Try
            Dim fileName As String = txtFileName.Text.Trim
            If fileName.Length = 0 OrElse Not File.Exists(fileName) Then
                Throw New DRALENIA.BPDS.FormVerificationException(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10625D))
            End If

            Dim upcFile As dsNationalUPCFile = ReadNationalUPCFile(fileName)
            If upcFile.UPCFile.Rows.Count = 0 Then
                lblStatus.Text = "The file holds no UPC records."
                Exit Sub
            End If
            If Not chkAppendUPCs.Checked AndAlso MsgBox("The " & upcFile.UPCFile.Rows.Count & " UPCs of the file will replace the current UPCs. Continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Me.Text) <> MsgBoxResult.Yes Then
                Exit Sub
            End If

            Dim xml As String = String.Empty
            Dim dsTranslator As New DataSetTranslator
            dsTranslator.WriteXMLResponse(upcFile, xml, "", "")
            xml = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices().SaveNationalUPCFile(xml, chkAppendUPCs.Checked)
            dsTranslator.CheckForException(xml)
            mUPCDataImported = True

            ' The reply holds the counts of what was added and changed.
            Dim results As New dsNationalUPCFile
            results.ReadXml(New StringReader(xml))
            Dim message As String = upcFile.UPCFile.Rows.Count & " UPC records read."
            If results.Results.Rows.Count > 0 Then
                Dim counts As dsNationalUPCFile.ResultsRow = results.Results(0)
                message &= String.Format(" New UPCs: {0}, updated UPCs: {1}, new subcategories: {2}, updated subcategories: {3}.", _
                    CountOf(counts, "NewUPCs"), CountOf(counts, "UpdatedUPCs"), CountOf(counts, "NewSubcat"), CountOf(counts, "UpdatedSubcat"))
            End If
            lblStatus.Text = message
            MsgBox(message, MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Reads the data records of the file. Each record is fixed width: record id 2, sequence 6,
    ''' message type 2, UPC/PLU 17, description 50, category 2, category description 50,
    ''' subcategory 3, subcategory description 50, unit of measure 10, package size 5, benefit
    ''' quantity 5, benefit unit 50, price 6, price type 2, merchant number 15, effective and end
    ''' date 8 each (yyyyMMdd), UPC/PLU data length 2, purchase indicator 1, rebate item 1 and
    ''' short description 24. A short line reads as blank in its missing fields.
    ''' </summary>
    Private Shared Function ReadNationalUPCFile(ByVal fileName As String) As dsNationalUPCFile
        Dim upcFile As New dsNationalUPCFile
        For Each line As String In File.ReadAllLines(fileName)
            If Not line.StartsWith(DataRecordPrefix) Then Continue For
            Dim row As dsNationalUPCFile.UPCFileRow = upcFile.UPCFile.NewUPCFileRow
            Dim dataLength As String = Field(line, 291, 2)
            With row
                .RecordIdentificationCode = Field(line, 0, 2)
                .RecordSequenceNumber = Field(line, 2, 6)
                .MessageTypeIdentifier = CLng(Val(Field(line, 8, 2)))
                .UPC_PLU = CLng(Val(Field(line, 10, 17)))
                .ItemDescription = Field(line, 27, 50)
                .CategoryCode = Field(line, 77, 2)
                .CategoryDescription = Field(line, 79, 50)
                .SubcategoryCode = Field(line, 129, 3)
                .SubcategoryDescription = Field(line, 132, 50)
                .UnitOfMeasure = Field(line, 182, 10)
                .PackageSize = Val(Field(line, 192, 5)) / ImpliedDecimals
                .BenefitQuantity = Val(Field(line, 197, 5)) / ImpliedDecimals
                .BenefitUnit = Field(line, 202, 50)
                .ItemPrice = Val(Field(line, 252, 6)) / ImpliedDecimals
                .PriceType = Field(line, 258, 2)
                .CardAcceptorIdentificationCode = Field(line, 260, 15)
                .EffectiveDate = ToDate(Field(line, 275, 8), Date.Today)
                .EndDate = ToDate(Field(line, 283, 8), Date.MaxValue.Date)
                .UPCPluDataLength = dataLength
                .PurchaseIndicator = CLng(Val(Field(line, 293, 1)))
                .RebateItem = Field(line, 294, 1)
                .ShortProductDescription = Field(line, 295, 24)
                ' A code of up to five digits is a PLU.
                .IsPLU = If(dataLength.Length > 0 AndAlso Val(dataLength) <= 5, "Y", "N")
                .APLType = String.Empty
            End With
            upcFile.UPCFile.AddUPCFileRow(row)
        Next
        Return upcFile
    End Function

    Private Shared Function Field(ByVal line As String, ByVal start As Integer, ByVal length As Integer) As String
        If start >= line.Length Then Return String.Empty
        Return line.Substring(start, Math.Min(length, line.Length - start)).Trim
    End Function

    Private Shared Function ToDate(ByVal value As String, ByVal whenBlank As Date) As Date
        Dim result As Date
        If Date.TryParseExact(value, "yyyyMMdd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, result) Then
            Return result
        End If
        Return whenBlank
    End Function

    Private Shared Function CountOf(ByVal row As DataRow, ByVal columnName As String) As Long
        If IsDBNull(row(columnName)) Then Return 0
        Return CLng(row(columnName))
    End Function

#End Region

End Class
