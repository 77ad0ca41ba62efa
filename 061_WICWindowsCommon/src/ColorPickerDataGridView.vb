#Region "Namespaces"
Imports Infragistics.Win.UltraWinGrid
Imports DRALENIA.BPDS.Windows
#End Region

''' -----------------------------------------------------------------------------
''' <summary>
''' The custom control that inherits EditableDataGridView, uses the color of the cell (if transparet uses default
''' coloring for painting of cells otherwise uses the cells color for painting.
''' </summary>
''' <remarks>
''' </remarks>
''' -----------------------------------------------------------------------------
Public Class ColorPickerDataGridView
    Inherits EditableDataGridView

#Region " Public methods "

    ''' ******************************************************************************
    ''' <summary>
    ''' For this instance, if the BackColor of the passed cell is using the factory
    ''' constant Transparent, just call the base class. Otherwise, return the BackColor
    ''' of the cell.
    ''' </summary>
    ''' <param name="e"></param>
    ''' <returns></returns>
    ''' ******************************************************************************
    Protected Overrides Function GetNonEditColorForPainting(ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) As System.Drawing.Color
        ' Transparent marks a cell with no colour of its own, and such a cell falls back to the
        ' base grid's colouring. Color.Equals also compares whether the colour is a named one, so
        ' a zero-alpha colour built from ARGB values is not Transparent here and is painted as
        ' given.
        If e.CellStyle.BackColor.Equals(System.Drawing.Color.Transparent) Then
            Return MyBase.GetNonEditColorForPainting(e)
        Else
            GetNonEditColorForPainting = e.CellStyle.BackColor
        End If
    End Function

    ''' ******************************************************************************
    ''' <summary>
    ''' For this instance, if the BackColor of the passed cell is using the factory
    ''' constant Transparent, just call the base class. Otherwise, return the BackColor
    ''' of the cell.
    ''' </summary>
    ''' <param name="e"></param>
    ''' <returns></returns>
    ''' ******************************************************************************
    Protected Overrides Function GetEditColorForPainting(ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) As System.Drawing.Color
        ' Cells in edit mode follow the same rule.
        If e.CellStyle.BackColor.Equals(System.Drawing.Color.Transparent) Then
            Return MyBase.GetEditColorForPainting(e)
        Else
            GetEditColorForPainting = e.CellStyle.BackColor
        End If
    End Function

#End Region

End Class
