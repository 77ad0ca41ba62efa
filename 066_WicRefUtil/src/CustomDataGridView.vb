Imports System.Windows.Forms

Namespace Global.WIC.Windows.Common

    ''' <summary>
    ''' The editable grid of the reference data screens (materials given, additional adjunctive
    ''' eligibility options). The screens set its columns, binding and behaviour through the
    ''' standard DataGridView members and events.
    ''' </summary>
    Public Class CustomDataGridView
        Inherits DataGridView

    End Class

End Namespace
