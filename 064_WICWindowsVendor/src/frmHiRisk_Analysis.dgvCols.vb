' Describes the columns of the high-risk analysis grid as DgvColDescription objects, one per
' column, each giving the field name, value type, column kind, visibility, width, editability and
' optional formatting.
Imports WIC.Windows.Common

Partial Public Class frmHiRisk_Analysis
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Every field is Shared, so each description is built once and reused by every instance of the
    ''' form.
    ''' </summary>
    Private Class dgvCols
        Public Shared VendorID As New DgvColDescription("Vendor_ID", TypeCode.String, DgvColDescription.ColumnType.TextBox, DgvColDescription.Show.Yes, 65, DgvColDescription.Editability.No, "##0000")
        Public Shared StampNumber As New DgvColDescription("Stamp_Number", TypeCode.String, DgvColDescription.ColumnType.TextBox, DgvColDescription.Show.Yes, 110, DgvColDescription.Editability.No, "##0000")
        ''' <summary>
        ''' Vendor and RiskScore also pass a trailing string argument, "Name" and "Risk Score"; the
        ''' other columns leave that position empty.
        ''' </summary>
        Public Shared Vendor As New DgvColDescription("Vendor", TypeCode.String, DgvColDescription.ColumnType.TextBox, DgvColDescription.Show.Yes, 200, DgvColDescription.Editability.No, , , , , , "Name")
        Public Shared RiskScore As New DgvColDescription("RiskScore", TypeCode.Decimal, DgvColDescription.ColumnType.TextBox, DgvColDescription.Show.Yes, 88, DgvColDescription.Editability.No, "#,##0.##", , False, , , "Risk Score")
        ''' <summary>
        ''' The last three columns are hidden, one wide and not sortable, so they stay in the grid's
        ''' column set without being shown or sorted by the user.
        ''' </summary>
        Public Shared Peergroup As New DgvColDescription("Peergroup", TypeCode.Int32, DgvColDescription.ColumnType.TextBox, DgvColDescription.Show.No, 1, DgvColDescription.Editability.No, , , False, DataGridViewColumnSortMode.NotSortable)
        Public Shared AreaID As New DgvColDescription("AreaID", TypeCode.Int32, DgvColDescription.ColumnType.TextBox, DgvColDescription.Show.No, 1, DgvColDescription.Editability.No, , , False, DataGridViewColumnSortMode.NotSortable)
        Public Shared CorpParentID As New DgvColDescription("CorpParentID", TypeCode.Int32, DgvColDescription.ColumnType.TextBox, DgvColDescription.Show.No, 1, DgvColDescription.Editability.No, , , False, DataGridViewColumnSortMode.NotSortable)
    End Class

End Class
