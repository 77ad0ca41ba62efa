''' <summary>
''' A combo box cell that shows the DisplayMember of the item whose ValueMember is the cell's value, opens its editor on
''' that item and keeps the ValueMember of the item chosen, as the Windows Forms combo box cell does (Mono's shows the
''' value and keeps the text chosen, which a bound number column refuses). A combo column takes it as its CellTemplate
''' before its data source and members are set; a cell without a data source of its own uses its column's.
''' </summary>
Public Class DataGridViewValueComboBoxCell
    Inherits DataGridViewComboBoxCell

    Private Function ItemMember(ByVal key As Object, ByVal keyMember As String, ByVal member As String) As Object
        Dim column As DataGridViewComboBoxColumn = TryCast(OwningColumn, DataGridViewComboBoxColumn)
        Dim source As Object = If(DataSource, If(column Is Nothing, Nothing, column.DataSource))
        Dim list As IList = If(TypeOf source Is System.ComponentModel.IListSource, CType(source, System.ComponentModel.IListSource).GetList(), TryCast(source, IList))
        If list Is Nothing OrElse String.IsNullOrEmpty(keyMember) OrElse String.IsNullOrEmpty(member) Then Return Nothing
        For Each item As Object In list
            Dim properties As System.ComponentModel.PropertyDescriptorCollection = System.ComponentModel.TypeDescriptor.GetProperties(item)
            If ("" & properties.Find(keyMember, True).GetValue(item)) = ("" & key) Then Return properties.Find(member, True).GetValue(item)
        Next
        Return Nothing
    End Function

    Private Function Members() As String()
        Dim column As DataGridViewComboBoxColumn = TryCast(OwningColumn, DataGridViewComboBoxColumn)
        If DataSource Is Nothing AndAlso column IsNot Nothing Then Return New String() {column.ValueMember, column.DisplayMember}
        Return New String() {ValueMember, DisplayMember}
    End Function

    Protected Overrides Function GetFormattedValue(ByVal value As Object, ByVal rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle, ByVal valueTypeConverter As System.ComponentModel.TypeConverter, ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, ByVal context As DataGridViewDataErrorContexts) As Object
        Dim shown As Object = ItemMember(value, Members()(0), Members()(1))
        Return MyBase.GetFormattedValue(If(shown, value), rowIndex, cellStyle, valueTypeConverter, formattedValueTypeConverter, context)
    End Function

    Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle, ByVal formattedValueTypeConverter As System.ComponentModel.TypeConverter, ByVal valueTypeConverter As System.ComponentModel.TypeConverter) As Object
        Dim kept As Object = ItemMember(formattedValue, Members()(1), Members()(0))
        Return If(kept, MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter))
    End Function

    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
        ' A cell made before its column's data source was set offers the column's items, as Windows Forms gives the column's
        ' data source to every cell it holds (Mono only to the cells made after).
        Dim column As DataGridViewComboBoxColumn = TryCast(OwningColumn, DataGridViewComboBoxColumn)
        If DataSource Is Nothing AndAlso column IsNot Nothing AndAlso column.DataSource IsNot Nothing Then
            DataSource = column.DataSource : ValueMember = column.ValueMember : DisplayMember = column.DisplayMember
        End If
        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        If TypeOf DataGridView.EditingControl Is ComboBox Then DataGridView.EditingControl.Text = "" & initialFormattedValue
    End Sub
End Class
