Namespace Global.WIC.Windows.Common

    ''' <summary>
    ''' A grid column of masked text values, shown as text in the grid's cells.
    ''' </summary>
    Public Class DataGridViewMaskedTextBoxColumn
        Inherits System.Windows.Forms.DataGridViewTextBoxColumn

    End Class

End Namespace
