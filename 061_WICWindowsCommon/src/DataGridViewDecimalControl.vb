' Adapts DecimalControl to serve as the grid's editor while a decimal cell is edited. The
' formatted value is simply the control's Text. The grid, row index and changed flag are kept in
' fields that the grid sets and reads. Each text change raises the flag and marks the current cell
' dirty, so the grid treats the edit as pending.
Imports System.Windows.Forms

Public Class DataGridViewDecimalControl
    Inherits DecimalControl
    Implements IDataGridViewEditingControl

    Private dataGridViewControl As DataGridView
    Private valueIsChanged As Boolean = False
    Private rowIndexNum As Integer

    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            MyBase.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Both directions pass Text unparsed; turning it into the cell's Decimal is left to the grid's
    ''' parsing against ValueType.
    ''' </summary>
    Public Property EditingControlFormattedValue() As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            Return Me.Text
        End Get

        Set(ByVal value As Object)
            Me.Text = CType(value, String)
        End Set
    End Property

    ''' <summary>
    ''' The error context is ignored, so the same Text is returned in every case.
    ''' </summary>
    Public Function GetEditingControlFormattedValue(ByVal context As System.Windows.Forms.DataGridViewDataErrorContexts) As Object Implements System.Windows.Forms.IDataGridViewEditingControl.GetEditingControlFormattedValue
        Return MyBase.Text
    End Function

    Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle) Implements System.Windows.Forms.IDataGridViewEditingControl.ApplyCellStyleToEditingControl

        ' Only the font and colours come from the cell style; alignment and padding are not
        ' applied.
        Me.Font = dataGridViewCellStyle.Font

        Me.BackColor = dataGridViewCellStyle.BackColor
        Me.ForeColor = dataGridViewCellStyle.ForeColor

    End Sub

    Public Property EditingControlRowIndex() As Integer Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlRowIndex

        Get
            Return rowIndexNum
        End Get

        Set(ByVal value As Integer)
            rowIndexNum = value
        End Set

    End Property

    ''' <summary>
    ''' Masking with Keys.KeyCode drops modifiers, so Shift+Left is treated like Left. True keeps a
    ''' key in the control, and False lets the grid act on it.
    ''' </summary>
    Public Function EditingControlWantsInputKey(ByVal key As System.Windows.Forms.Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlWantsInputKey

        ' Let the control handle navigation keys.
        Select Case key And Keys.KeyCode
            Case Keys.Return

                Return True

            Case Keys.Left

                ' Left leaves the cell only when the caret sits at the start with nothing
                ' selected; otherwise the caret moves within the text.
                If Me.SelectionStart = 0 And (Me.SelectionLength = 0) Then

                    Return False

                Else

                    Return True

                End If

            Case Keys.Right

                ' Right mirrors this at the end of the text.
                If Me.SelectionStart = Me.TextLength And (Me.SelectionLength = 0) Then

                    Return False

                Else

                    Return True

                End If

            Case Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp
                ' Let the control handle these keys.
                Return True

            ' The control claims a key only when the grid does not want it.
            Case Else
                ' Pass all other keys to the grid's default handler.
                Return Not dataGridViewWantsInputKey

        End Select

    End Function

    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements System.Windows.Forms.IDataGridViewEditingControl.PrepareEditingControlForEdit
        ' The selectAll argument is ignored, and the whole text is always selected.
        Me.SelectAll()
    End Sub

    Public ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements System.Windows.Forms.IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            Return False
        End Get


    End Property

    Public Property EditingControlDataGridView() As System.Windows.Forms.DataGridView Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return dataGridViewControl
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridView)
            dataGridViewControl = value
        End Set

    End Property

    Public Property EditingControlValueChanged() As Boolean Implements System.Windows.Forms.IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return valueIsChanged
        End Get
        Set(ByVal value As Boolean)
            valueIsChanged = value
        End Set
    End Property


    Public ReadOnly Property EditingPanelCursor() As System.Windows.Forms.Cursor Implements System.Windows.Forms.IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return MyBase.Cursor
        End Get

    End Property


    Protected Overrides Sub OnTextChanged(ByVal eventargs As System.EventArgs)
        ' Notify the DataGridView that the contents of the cell
        ' have changed.
        valueIsChanged = True
        ' EditingControlDataGridView must be set before any text change, or this call meets
        ' Nothing. The cell sets it when it creates a replacement editor.
        Me.EditingControlDataGridView.NotifyCurrentCellDirty(True)
        MyBase.OnTextChanged(eventargs)
    End Sub

End Class
