Imports System.Windows.Forms

''' <summary>
''' Usage Example
''' ==============
''' 1. add control to your solution
''' 2. if you intend to make it part of the designer then you need to compile it.
''' If you want to build the cell from scratch then just use the MaskedTextBox.
''' 
''' Built from an example found on:
''' http://www.codeproject.com/KB/combobox/MaskBoxWithinDGV.aspx
''' </summary>
''' <remarks></remarks>
Public Class DataGridViewMaskedTextBoxControl
    Inherits MaskedTextBox
    Implements IDataGridViewEditingControl

#Region "   Private DataGridView Local Variables "

    ''' <summary>
    ''' DataGridView which will contain this editing control.
    ''' </summary>
    ''' <remarks></remarks>
    Private dataGridViewControl As DataGridView

    ''' <summary>
    ''' Just a flag to hold valueIsChanged status value.
    ''' </summary>
    ''' <remarks></remarks>
    Private valueIsChanged As Boolean = False

    ''' <summary>
    ''' Row number index var that will contain this editing control.
    ''' </summary>
    ''' <remarks></remarks>
    Private rowIndexNum As Integer

#End Region

#Region "   DataGridViewMaskedTextBoxControl construction "

    ''' <summary>
    ''' Text passes straight through to MaskedTextBox, so whether mask literals and prompt
    ''' characters reach the grid is decided by the control's TextMaskFormat setting.
    ''' </summary>
    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get

        Set(ByVal value As String)
            MyBase.Text = value
        End Set
    End Property

    Public Property EditingControlFormattedValue() As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            Return Me.Text
        End Get

        Set(ByVal value As Object)
            ' The grid's formatted value is converted with VB string conversion; Nothing gives
            ' Nothing.
            Me.Text = CType(value, String)
        End Set
    End Property

#End Region

#Region "   GetEditingControlFormattedValue property imp "

    Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
        Return Me.Text
    End Function

#End Region

#Region "   ApplyCellStyleToEditingControl property imp "

  Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
     ' Only the font is taken from the cell style, so the editor keeps its own fore and back
     ' colours.
     Me.Font = dataGridViewCellStyle.Font
  End Sub

#End Region

#Region "   EditingControlRowIndex property imp "

  Public Property EditingControlRowIndex() As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
     Get
        Return rowIndexNum
     End Get

     Set(ByVal value As Integer)
        rowIndexNum = value
     End Set
  End Property

#End Region

#Region "   EditingControlWantsInputKey property imp "

  ''' <summary>
  ''' PageUp, PageDown, End and Home always stay with the control. Any other key, arrows
  ''' included, goes to the grid whenever the grid asks for it.
  ''' </summary>
  Public Function EditingControlWantsInputKey(ByVal key As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
     ' Let the control handle the keys listed.
     Select Case key And Keys.KeyCode
        Case Keys.PageUp, Keys.PageDown, Keys.End, Keys.Home
           Return True
        Case Else
           Return Not dataGridViewWantsInputKey
     End Select
  End Function

#End Region

#Region "   ValueWasRegistered property imp "

  ''' <summary>
  ''' selectAll is ignored, so the caret and selection stay wherever MaskedTextBox puts them.
  ''' </summary>
  Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
     ' No preparation needs to be done.
  End Sub

  ' Implements the IDataGridViewEditingControl.RepositionEditingControlOnValueChange 
  ' property.
  Public ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
     Get
        Return False
     End Get
  End Property

#End Region

#Region "   EditingControlDataGridView property imp "

  Public Property EditingControlDataGridView() As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
     Get
        Return dataGridViewControl
     End Get

     Set(ByVal value As DataGridView)
        dataGridViewControl = value
     End Set
  End Property

#End Region

#Region "   EditingControlValueChanged property imp "

  ''' <summary>
  ''' This is set True on every text change and cleared by the grid through this setter.
  ''' </summary>
  Public Property EditingControlValueChanged() As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
     Get
        Return valueIsChanged
     End Get

     Set(ByVal value As Boolean)
        valueIsChanged = value
     End Set
  End Property

#End Region

#Region "   EditingPanelCursor property imp "

  Public ReadOnly Property EditingPanelCursor() As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
     Get
        Return MyBase.Cursor
     End Get
  End Property

#End Region

#Region "   OnValueChanged overridable function imp "

  ''' <summary>
  ''' Precondition: EditingControlDataGridView must already be set, because it is dereferenced
  ''' on every text change.
  ''' </summary>
  Protected Overrides Sub OnTextChanged(ByVal eventargs As EventArgs)
     ' Notify the DataGridView that the contents have changed.
     valueIsChanged = True
     ' Marking the cell dirty makes the grid treat the cell as edited and take this text when
     ' the edit ends.
     Me.EditingControlDataGridView.NotifyCurrentCellDirty(True)
     MyBase.OnTextChanged(eventargs)
  End Sub

#End Region

End Class
