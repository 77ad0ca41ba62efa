' A read-only window listing the UPC prices for one food distribution item of one vendor. The
' caller fills VendorID, FoodDistributionID, FoodDistributionDesc and Price before showing it.
' Load puts the description and price into labels and then calls BindGrid. BindGrid builds the
' grid style once, fetches the vendor's UPC price lists from the vendor service, and binds a view
' filtered to the chosen distribution item. If anything fails, the error goes to the hosting
' form's exception handler when there is one, otherwise to a message box.
Imports WIC.Vendor

Public Class frmUpcPrices
    Inherits System.Windows.Forms.Form

#Region " Upc Prices "

    Public VendorID As String
    Public FoodDistributionID As String
    Public FoodDistributionDesc As String
    Public Price As String

#End Region

    ''' <summary>
    ''' Built on first bind only and then reused.
    ''' </summary>
    Dim UpcPriceTableStyle As DataGridTableStyle

    Dim VendorFoodPriceListItems As New VendorFoodPriceListItems
    Dim VendorPriceListItems As New VendorPriceListItems

    Private Sub AddColumnsToUpcPriceSurveyGrid()
        ' Guards against adding a second style with the same mapping name on a later bind.
        If UpcPriceTableStyle Is Nothing Then
            UpcPriceTableStyle = New DataGridTableStyle
            UpcPriceTableStyle.RowHeadersVisible = False
            ' Must match the table name assigned in PopulateUpcPriceSurvey, or the grid ignores
            ' this style.
            UpcPriceTableStyle.MappingName = "UPC"
            ' A width of 0 hides the ID column while keeping it mapped.
            AddColumnToStyle(UpcPriceTableStyle, "DistributionItemID", "ID", 0)
            AddColumnToStyle(UpcPriceTableStyle, "UPC", "UPC", 90)
            AddColumnToStyle(UpcPriceTableStyle, "UpcDescription", "Description", 400)
            ' "C" shows the price as currency, right-aligned.
            AddColumnToStyle(UpcPriceTableStyle, "Price", "Price|", 80, "C", HorizontalAlignment.Right)
            dgUPC.TableStyles.Add(UpcPriceTableStyle)

        End If
    End Sub

    'Used in adding columns to Data Grid
    Private Sub AddColumnToStyle(ByVal ts As DataGridTableStyle, ByVal MappingName As String, ByVal HeaderText As String, ByVal Width As Integer, Optional ByVal format As String = "", Optional ByVal alignment As HorizontalAlignment = HorizontalAlignment.Left, Optional ByVal setbackColor As Boolean = False, Optional ByVal NullText As String = "")
        Dim cs As New DataGridTextBoxColumn
        cs.MappingName = MappingName
        cs.HeaderText = HeaderText
        cs.Width = Width
        cs.Alignment = alignment
        ' Every column is read-only, so the grid can only be viewed.
        cs.ReadOnly = True
        If (format.Length > 0) Then
            cs.Format = format
        End If
        If (NullText.Length > 0) Then
            cs.NullText = NullText
        End If
        ts.GridColumnStyles.Add(cs)
    End Sub

    Private Sub frmUpcPrices_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "..\help\" + "Vendor.chm"

        HelpProvider1.SetHelpKeyword(Me, "/Vendor/UPC_Prices.htm")


        lblFoodItem.Text = FoodDistributionDesc
        lblPrice.Text = Price
        VendorFoodPriceListItems = New VendorFoodPriceListItems
        VendorPriceListItems = New VendorPriceListItems
        BindGrid()
    End Sub

    Private Function PopulateUpcPriceSurvey() As DataView
        Dim DS As DataSet = WIC.ServiceAgents.ServiceInstance.VendorServices().GetVendorUpcPriceLists(VendorID)
        ' Renamed so the "UPC" table style applies to it.
        DS.Tables(0).TableName = "UPC"
        Dim UpcDataView As New DataView(DS.Tables(0))
        ' The ID is concatenated without quotes, so "12" gives "DistributionItemID = 12". An empty
        ' ID makes an invalid filter that throws into BindGrid's handler.
        UpcDataView.RowFilter = "DistributionItemID = " & FoodDistributionID
        Return UpcDataView
    End Function

    Private Sub BindGrid()
        Try

            AddColumnsToUpcPriceSurveyGrid()
            Dim UpcDataView As DataView = PopulateUpcPriceSurvey()
            dgUPC.DataSource = UpcDataView
            ' Collapses any child relations on all rows, showing only the flat list.
            dgUPC.Collapse(-1)
            ' Selecting row 0 is only valid when the filter left at least one row.
            If UpcDataView.Count > 0 Then
                dgUPC.Select(0)
            End If

        Catch ex As Exception
            Dim HostForm As DRALENIA.BPDS.Windows.Forms.Form = TryCast(ParentForm, DRALENIA.BPDS.Windows.Forms.Form)
            If HostForm IsNot Nothing Then
                HostForm.HandleException(ex, HostForm.Text)
            Else
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Finally

        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
