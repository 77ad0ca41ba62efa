Imports DRALENIA.BPDS

''' <summary>
''' A data grid column whose cell is chosen from a drop-down list. The list shows DisplayMember of
''' each item of the data source and writes ValueMember into the cell; a column made not enabled
''' only shows the cell's text.
''' </summary>
Public Class DataGridComboBoxColumnStyle
    Inherits DataGridTextBoxColumn

    Private WithEvents mComboBox As New WIC.Windows.Common.DataGridComboBoxColumn

    Public Sub New(ByVal dataSource As BusinessObjectCollection, ByVal displayMember As String, ByVal valueMember As String, ByVal enabled As Boolean)
        MyBase.New()
        mComboBox.DropDownStyle = ComboBoxStyle.DropDownList
        mComboBox.Visible = False
        ' Its own binding context binds the items now: Mono binds a list set before the combo has a parent never.
        mComboBox.BindingContext = New BindingContext
        mComboBox.DisplayMember = displayMember
        mComboBox.ValueMember = valueMember
        mComboBox.DataSource = dataSource
        Me.ReadOnly = Not enabled
    End Sub

    ''' <summary>
    ''' An editable cell shows the drop-down over itself, set to the cell's value.
    ''' </summary>
    Protected Overloads Overrides Sub Edit(ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal bounds As Rectangle, ByVal [readOnly] As Boolean, ByVal displayText As String, ByVal cellIsVisible As Boolean)
        If [readOnly] OrElse Me.ReadOnly OrElse Not cellIsVisible Then
            MyBase.Edit(source, rowNum, bounds, True, displayText, cellIsVisible)
            Exit Sub
        End If

        mComboBox.isInEditOrNavigateMode = True
        If mComboBox.Parent Is Nothing Then
            Me.DataGridTableStyle.DataGrid.Controls.Add(mComboBox)
        End If
        mComboBox.Bounds = bounds
        mComboBox.SelectedValue = GetColumnValueAtRow(source, rowNum)
        mComboBox.Visible = True
        mComboBox.BringToFront()
        mComboBox.Focus()
    End Sub

    ''' <summary>
    ''' Writes the chosen value into the cell and hides the drop-down.
    ''' </summary>
    Protected Overrides Function Commit(ByVal dataSource As CurrencyManager, ByVal rowNum As Integer) As Boolean
        If mComboBox.Visible Then
            If mComboBox.SelectedValue IsNot Nothing Then
                SetColumnValueAtRow(dataSource, rowNum, mComboBox.SelectedValue)
            End If
            HideComboBox()
            Invalidate()
            Return True
        End If
        Return MyBase.Commit(dataSource, rowNum)
    End Function

    Protected Overrides Sub Abort(ByVal rowNum As Integer)
        HideComboBox()
        MyBase.Abort(rowNum)
    End Sub

    Private Sub HideComboBox()
        mComboBox.isInEditOrNavigateMode = False
        mComboBox.Visible = False
    End Sub

    Private Sub mComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles mComboBox.SelectionChangeCommitted
        Me.ColumnStartedEditing(mComboBox)
    End Sub

End Class
