' Shows the items of one food instrument in a read-only grid with their issued, redeemed and
' remaining quantities. On Load the form sets up help and its icon, then InitializeInterface calls
' GetFoodInstrumentItems. That method asks DirectDistributionServices for the items as an XML
' string, reads it into a dsFoodInstrumentBalance dataset and wraps it in a FoodInstrumentBalance.
' It then binds that object's item list to dgFoodPackage, and FormatFoodPackageGrid and
' ColorCodeFoodList style the result. The opener must set FoodinstrumentId before the form loads,
' because loading reads the stored ID.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Framework
Imports WIC.DirectDistribution
Imports WIC.ServiceAgents
Imports WIC.Common


Public Class frmFoodList

    Private mHouseholdID As String
    ''' <summary>
    ''' Held as text even though the FoodinstrumentId property exposes it as an Integer, so it is
    ''' converted on each set and get and again by CInt when the items are loaded.
    ''' </summary>
    Private mFoodInstrumentID As String
    Private mFoodInstrumentBalance As FoodInstrumentBalance
    Private mResourceManager As ResourceManager = New ResourceManager
    Private mBrokenRules As Rules = New Rules
    Private mUtil As WIC.Common.Utilities
    Private mCurrentRowIndex As Integer = -1
    Private mCurrentDistributionItemID As Integer
    Private mCurrentUPC As String
    Private mInventory As WIC.DirectDistribution.Inventory
    Private mStatewicid As String = String.Empty

    Private mFoodInstruments As FoodInstrumentList

	Public Const DIST_TRANS_TYPE_ID As String = "10"
    Private Const InitialWindowTitle As String = "Food List"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Public Property HouseholdID() As String
        Get
            Return mHouseholdID
        End Get
        Set(ByVal Value As String)
            mHouseholdID = Value
        End Set
    End Property
    Public Property Statewicid() As String
        Get
            Return mStatewicid
        End Get
        Set(ByVal Value As String)
            mStatewicid = Value
        End Set
    End Property


    ' sets the foodinstrumentID that is passed in from the screen that opens this one
    Public Property FoodinstrumentId() As Integer
        Get
            Return mFoodInstrumentID
        End Get
        Set(ByVal Value As Integer)
            ' Set this before showing the form, since frmFoodList_Load reaches
            ' GetFoodInstrumentItems, which reads this value.
            mFoodInstrumentID = Value
        End Set
    End Property

    Private Sub InitializeInterface()

        Try
            Me.Text = InitialWindowTitle
          
            GetFoodInstrumentItems()

        Catch ex As Exception

            ' Exceptions from loading or formatting stop here, so the Catch in frmFoodList_Load
            ' only sees failures from the help and icon setup.
            HandleException(ex, Me.Text)

        End Try

    End Sub

   
    Private Function LoadFoodInstrumentItems(ByVal foodInstrumentID As Integer) As dsFoodInstrumentBalance
        Dim xmlDataSource As String
        Dim xmlDataReader As IO.StringReader
        Dim dataSetXlator As New DataSetTranslator

        ' the following will return a dataset
        xmlDataSource = ServiceInstance.DirectDistributionServices.LoadDirectDistributionFoodInstrumentItems(CInt(foodInstrumentID))

        ' check for SqlException and throw if found and then  load the returned XML string into a dataset
        dataSetXlator.CheckForException(xmlDataSource)
        ' CheckForException has already thrown if the service text reported a SqlException, so
        ' only a normal reply reaches the XML reader.
        xmlDataReader = New IO.StringReader(xmlDataSource)
        Dim foodInstrumentBalanceData As New dsFoodInstrumentBalance

        ' copy the XML data into the the dataSet
        foodInstrumentBalanceData.ReadXml(xmlDataReader)
        Return foodInstrumentBalanceData

    End Function

    Private Sub GetFoodInstrumentItems()
        ' create the dataset from the xml representation of the dataset
        Dim foodInstrumentBalance As New dsFoodInstrumentBalance

        foodInstrumentBalance = LoadFoodInstrumentItems(CInt(mFoodInstrumentID))

        ' load the data into the business object
        mFoodInstrumentBalance = New FoodInstrumentBalance(foodInstrumentBalance)

        ' Detaches any earlier source before the new item list is bound.
        ClearDgFoodPackage()
        dgFoodPackage.DataSource = mFoodInstrumentBalance.FoodInstrumentItems("", "")
        ' Formatting must follow the binding, because it walks the columns of band 0, which exist
        ' only once a data source is set.
        FormatFoodPackageGrid()
    End Sub

    Private Sub ClearDgFoodPackage()
        dgFoodPackage.DataSource = Nothing
        dgFoodPackage.Refresh()
    End Sub

    Private Sub FormatFoodPackageGrid()
        ' Cells cannot be edited, so the grid is for display only.
        dgFoodPackage.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.False

        'Set the caption and size for the columns
        If dgFoodPackage.DisplayLayout.Bands(0).Columns.Count > 0 Then
            Dim column As Infragistics.Win.UltraWinGrid.UltraGridColumn
            For Each column In dgFoodPackage.DisplayLayout.Bands(0).Columns
                Select Case column.Key
                    ' Key columns and date columns are hidden and given zero width so they take no
                    ' space in the layout.
                    Case "FoodInstrumentID", _
                         "DistributionItemID", _
                         "Flag", _
                         "PurchaseDate" _
                         , "BaseFoodCategoryID" _
                         , "PrintedFDTU" _
                         , "LastUseDate"
                        column.Header.Caption = ""
                        column.Width = 0
                        column.Hidden = True
                    Case "Description"
                        column.Header.Caption = "Description"
                        column.Width = 465
                        column.Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Left
                    Case "IssuedQty"
                        column.Header.Caption = "Issued"
                        column.Width = 58
                        column.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                        column.Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right

                    Case "RedeemedQty"
                        column.Header.Caption = "Redeemed"
                        column.Width = 62
                        column.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                        column.Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                    Case "AvailableQty"
                        column.Header.Caption = "Remaining"
                        column.Width = 62
                        column.CellAppearance.TextHAlign = Infragistics.Win.HAlign.Right
                        column.Header.Appearance.TextHAlign = Infragistics.Win.HAlign.Right
                End Select
                ' These header settings apply to every column, including hidden ones and any not
                ' listed above, which keep the grid's default caption and width.
                column.Header.Fixed = True              'Fix the headers
                column.Header.FixedHeaderIndicator = Infragistics.Win.UltraWinGrid.FixedHeaderIndicator.Button
                column.Header.Enabled = False           'Set header not selectable
                column.Header.Appearance.ForeColorDisabled = Color.Black    'Set the header text color to black
            Next
            ' Colouring runs only when band 0 has columns, so an unbound or empty schema skips it.
            ColorCodeFoodList()
        End If
    End Sub

    Private Sub ColorCodeFoodList()
        Dim row As Infragistics.Win.UltraWinGrid.UltraGridRow
        For Each row In dgFoodPackage.Rows
            If Convert.ToDouble(row.Cells("AvailableQty").Value) = 0 Then
                row.Appearance.ForeColor = Color.White
                row.Appearance.BackColor = Color.Red
            Else
                row.Appearance.ForeColor = SystemColors.WindowText
                row.Appearance.BackColor = Color.White
            End If
            ' Every row gets the same border colour whatever its quantity.
            row.Appearance.BorderColor = SystemColors.Control
        Next
    End Sub

    Private Sub frmFoodList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The help file is looked for in a help folder one level above the application's base
            ' directory.
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\directd.chm"
            Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)

            ' With the TopicId navigator, this keyword selects the topic that F1 opens for the
            ' form.
            Me.HelpProvider1.SetHelpKeyword(Me, "800400")
            mResourceManager = New ResourceManager
            Me.Icon = mResourceManager.GetIcon(4137D)

            InitializeInterface()

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            ' The cursor is restored whether loading succeeded or failed.
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Try
            ' Setting DialogResult before closing lets a caller that used ShowDialog see Cancel as
            ' the result.
            Me.DialogResult = DialogResult.Cancel
			Me.Close()

		Catch ex As Exception

			HandleException(ex, Me.Text)

		End Try

	End Sub

End Class
