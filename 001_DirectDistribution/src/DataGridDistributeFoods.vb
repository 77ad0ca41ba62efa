''' <summary>
''' The grid of foods to distribute on frmDistributeFoodItems: the common row-selecting data grid.
''' </summary>
Public Class DataGridDistributeFoods
    Inherits WIC.Windows.Common.DataGrid

End Class
