Imports WIC.ServiceAgents
Imports WIC.Inventory
Imports System.ComponentModel

''' <summary>
''' Lists breast pump product types and reports the selected ones as a comma-separated string of
''' ManufacturerBrandTypeId values.
''' </summary>
Public Class ctlBreastFeedingItemTypes
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Default constructor
    ''' </summary>
    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


    ''' <summary>
    ''' Loads the Breast Feeding Pump Types
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub LoadBreastFeedingItemTypes()
        Dim oProductlist As New ProductListItems()

        Try
            oProductlist = Instance.InventoryServicesAgent().GetProducts()

            With lstBreastFeedingItemTypes
                ' A private BindingContext keeps this list's position and selection apart from any
                ' other control bound to the same product list.
                .BindingContext = New BindingContext()
                .DisplayMember = "ProductName"
                .ValueMember = "ManufacturerBrandTypeId"
                .DataSource = oProductlist
                ' Binding selects the first item, so this makes the list start with nothing
                ' chosen.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex
        Finally
            oProductlist = Nothing
        End Try
    End Sub


#Region "Property statement"

    ''' <summary>
    ''' Gets the selected Pump Types as a comma delimited string
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>
    ''' </remarks>
    Public Function SelectedBreastFeedingItemTypes() As String
        Dim sTempList As String = String.Empty
        Dim i As Integer

        Try
            ' With nothing selected an empty string is returned. Ids follow list order, so items
            ' with ids 4 and 9 give "4,9".
            If (lstBreastFeedingItemTypes.SelectedItems.Count > 0) Then
                For i = 0 To lstBreastFeedingItemTypes.SelectedItems.Count - 1
                    If sTempList <> String.Empty Then
                        sTempList = sTempList & "," & CType(lstBreastFeedingItemTypes.SelectedItems(i), WIC.Inventory.ProductListItem).ManufacturerBrandTypeId.ToString()
                    Else
                        sTempList = CType(lstBreastFeedingItemTypes.SelectedItems(i), WIC.Inventory.ProductListItem).ManufacturerBrandTypeId.ToString()
                    End If
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return sTempList
    End Function

#End Region

    ''' <summary>
    ''' On Load call the Load Methods
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' </remarks>
    Private Sub ctlBreastFeedingItemTypes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Skips the service call while the control is hosted in the designer.
        If Not Me.DesignMode Then
            LoadBreastFeedingItemTypes()
        End If
    End Sub

End Class
