' Gives a DataGridView column whose cells hold Decimal values and are edited with a NumericUpDown.
' The column passes a NumericUpDownCell to its base as the template cell. That cell stores the
' range, step, decimal places and format string, and copies them onto the hosted
' NumericUpDownEditingControl each time editing starts. The control formats its value with the
' same format string and marks the grid's current cell dirty whenever its value changes. The
' cell's HasTyped and EditingControlValueChanged read back from the control it last initialized,
' so they report False until editing has begun.
Imports System.ComponentModel
Imports System.Security.Permissions
Imports System.Windows.Forms

Public Class DataGridViewNumericUpDown
    Inherits DataGridViewColumn
    Public Sub New()
        ' The cell passed here is the template the grid clones for each new row, so its settings
        ' reach every cell in the column.
        MyBase.New(New NumericUpDownCell)

    End Sub

End Class

Public Class NumericUpDownCell
    Inherits DataGridViewTextBoxCell

#Region "   Private Local Variables "

    ''' <summary>
    ''' Local var for FormatString. DefaultValue = Empty.
    ''' </summary>
    ''' <remarks></remarks>
    Private mFormatString As String

    ''' <summary>
    ''' Local var for decimalPlaces. DefaultValue in NumericUpdown class = 2.
    ''' </summary>
    ''' <remarks></remarks>
    Private mDecimalPlaces As Decimal = 2

    ''' <summary>
    ''' Local var for Increment. DefaultValue in NumericUpdown class = 1.0.
    ''' </summary>
    ''' <remarks></remarks>
    Private mIncrement As Decimal = 1.0

    ''' <summary>
    ''' Local var for Max value. DefaultValue in NumericUpdown class = 100.0.
    ''' </summary>
    ''' <remarks></remarks>
    Private mMaxvalue As Decimal = Integer.MaxValue

    ''' <summary>
    ''' Local var for Min value. DefaultValue in NumericUpdown class = 0.0.
    ''' </summary>
    ''' <remarks></remarks>
    Private mMinvalue As Decimal = 0

#End Region

#Region "   NumericUpDownCell constructor "

    Public Sub New()
        'No code intentionally

    End Sub

    Public Overrides Function Clone() As Object
        ' The base clone does not carry these private fields, so each one is copied here; without
        ' this, cloned cells would fall back to the field defaults.
        Dim cell As NumericUpDownCell = CType(MyBase.Clone(), NumericUpDownCell)
        cell.mFormatString = mFormatString
        cell.mDecimalPlaces = mDecimalPlaces
        cell.mIncrement = mIncrement
        cell.mMaxvalue = mMaxvalue
        cell.mMinvalue = mMinvalue
        Return cell
    End Function

#End Region

#Region "   EditingControlValueChanged readonly override function imp "

    Public ReadOnly Property EditingControlValueChanged() As Boolean
        Get
            ' ctl stays Nothing until InitializeEditingControl has found a
            ' NumericUpDownEditingControl, so the answer is False before any edit.
            If ctl Is Nothing Then
                Return False
            Else
                Return ctl.EditingControlValueChanged
            End If
        End Get
    End Property

#End Region

#Region "   DecimalPlaces overridable function imp "

    Public Property DecimalPlaces() As Decimal
        Get
            ' Stored as Decimal but converted with CInt when handed to the control, so a
            ' fractional value is rounded to even, e.g. 2.5 becomes 2.
            Return mDecimalPlaces
        End Get

        Set(ByVal value As Decimal)
            mDecimalPlaces = value
        End Set
    End Property

#End Region

#Region "   Increment property function imp "

    Public Property Increment() As Decimal
        Get
            Return mIncrement
        End Get

  Set(ByVal value As Decimal)
     mIncrement = value
  End Set
    End Property

#End Region

#Region "   FormatString property function imp "

    Public Property FormatString() As String
        Get
            Return mFormatString
        End Get

        Set(ByVal value As String)
            mFormatString = value
            ' Also setting the cell style's Format makes the cell display with the same format
            ' when it is not being edited.
            Me.Style.Format = mFormatString
        End Set
    End Property

#End Region

#Region "   Maxvalue property function imp "

    Public Property Maxvalue() As Decimal
        Get
            Return mMaxvalue
        End Get

        Set(ByVal value As Decimal)
            mMaxvalue = value
        End Set
    End Property

#End Region

#Region "   Minvalue property function imp "

    Public Property Minvalue() As Decimal
        Get
            Return mMinvalue
        End Get

        Set(ByVal value As Decimal)
            mMinvalue = value
        End Set
    End Property

#End Region


#Region "   InitializeEditingControl override function imp "

    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, _
                                                  ByVal initialFormattedValue As Object, _
                                                  ByVal dataGridViewCellStyle As DataGridViewCellStyle)

        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        ' TryCast yields Nothing when the grid's current editor is of another type, and the guard
        ' below then leaves the control untouched.
        ctl = TryCast(DataGridView.EditingControl, NumericUpDownEditingControl)
        ' Mono's grid edits every text box cell in its own text box, whatever EditType names: the value is then typed there.
        If ctl Is Nothing Then Return
        ' Limits go on before Value is assigned, so the assignment below is checked against this
        ' cell's range rather than the previous cell's.
        ctl.Maximum = mMaxvalue
        ctl.Minimum = mMinvalue
        ctl.DecimalPlaces = CInt(mDecimalPlaces)
        ctl.Increment = mIncrement
        ctl.FormatString = mFormatString
        If Value Is Nothing OrElse IsDBNull(Value) Then
            ' An empty cell starts at zero pulled into the range: with Minimum 5 and Maximum 10,
            ' Max(0, 5) = 5 and Min(5, 10) = 5; with Minimum -3, the result stays 0.
            ctl.Value = Math.Min(Math.Max(0D, ctl.Minimum), ctl.Maximum)
            Return
        End If
        ' An out-of-range value is written back to the cell itself, not just the control: with
        ' Maximum 10, a stored 12 becomes 10 in the cell.
        If Value > ctl.Maximum Then
            Value = ctl.Maximum
        End If
        If Value < ctl.Minimum Then
            Value = ctl.Minimum
        End If
        ' By this point Value lies within Minimum and Maximum.
        ctl.Value = CType(Value, Decimal)
    End Sub
#End Region
    ''' <summary>
    ''' Holds the editing control from the latest InitializeEditingControl call; HasTyped and
    ''' EditingControlValueChanged read it.
    ''' </summary>
    Private ctl As NumericUpDownEditingControl

    ''' <summary>
    ''' Returns whether or not the user has typed a key into the cell thus edited it.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property HasTyped() As Boolean
        Get
            If ctl Is Nothing Then
                Return False
            Else
                Return ctl.HasTyped
            End If
        End Get
    End Property

#Region "   EditType override function imp "
    ' Return the type of the editing control that NumericUpDownCell uses.
    Public Overrides ReadOnly Property EditType() As Type
        Get
            ' The grid creates or reuses an editor of this type when a cell of this kind enters
            ' edit mode.
            Return GetType(NumericUpDownEditingControl)
        End Get
    End Property

#End Region


#Region "   ValueType override function imp "
    ' Return the type of the value that NumericUpDownCell contains.
    Public Overrides ReadOnly Property ValueType() As Type
        Get
            ' Tells the grid to store and parse cell values as Decimal.
            Return GetType(Decimal)
        End Get
    End Property

#End Region


#Region "   DefaultNewRowValue override function imp "
    ' Use zero as the default value.
    Public Overrides ReadOnly Property DefaultNewRowValue() As Object
        Get
            ' New rows start with this value, which lies outside the range when Minvalue is above
            ' zero; InitializeEditingControl then clamps it on first edit.
            Return 0
        End Get
    End Property

#End Region

End Class


''' <summary>
''' Hosts a NumericUpDown inside the grid; the owning cell sets its range, step, decimal places and
''' format before each edit.
''' </summary>
Class NumericUpDownEditingControl
    Inherits NumericUpDown
    Implements IDataGridViewEditingControl

#Region "   Private DataGridView var "

    Private dataGridViewControl As DataGridView

    ''' <summary>
    ''' flag to hold valueIsChanged status.
    ''' </summary>
    ''' <remarks></remarks>
    Private valueIsChanged As Boolean = False

    ''' <summary>
    ''' variable to hold current row num.
    ''' </summary>
    ''' <remarks></remarks>
    Private rowIndexNum As Integer

#End Region

#Region "   NumericUpDownEditingControl class Local Variables "

    ''' <summary>
    ''' Local var for FormatString. DefaultValue = Empty.
    ''' </summary>
    ''' <remarks></remarks>
    Private mFormatString As String = ""

    ''' <summary>
    ''' Local var for determining if the UpDown has been edited.
    ''' </summary>
    ''' <remarks></remarks>
    Private mHasTyped As Boolean = False

#End Region

#Region "   NumericUpDownEditingControl constructor "

    Public Sub New()
        ' Empty.
    End Sub

#End Region

#Region "   HasTyped property function imp "

    Public ReadOnly Property HasTyped() As Boolean
        Get
            ' Set to True by EditingControlWantsInputKey and not reset anywhere in this class.
            Return mHasTyped
        End Get
    End Property

#End Region

#Region "   FormatString property function imp "

    Public Property FormatString() As String
        Get
            Return mFormatString
        End Get

        Set(ByVal value As String)
            ' Only changes the text given back to the grid; the spin box's own display still
            ' follows DecimalPlaces.
            mFormatString = value
        End Set
    End Property

#End Region

#Region "   DecimalPlaces overridable function imp "

    Public Overloads Property DecimalPlaces() As Integer
        Get
            Return MyBase.DecimalPlaces
        End Get

        Set(ByVal value As Integer)
            MyBase.DecimalPlaces = value
        End Set
    End Property

#End Region

#Region "   Increment property function imp "
    Public Overloads Property Increment() As Decimal
        Get
            Return MyBase.Increment
        End Get

        Set(ByVal value As Decimal)
            MyBase.Increment = value
        End Set
    End Property

#End Region

#Region "   EditingControlFormattedValue property imp "

    Public Property EditingControlFormattedValue() As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            ' With FormatString "0.00" and Value 3.5 this gives "3.50"; an empty or Nothing format
            ' gives the general form "3.5".
            Return Me.Value.ToString(mFormatString)
        End Get

        Set(ByVal value As Object)
            If TypeOf value Is Decimal Then
                ' Runs only when a Decimal is passed; any other value leaves the control's Value
                ' as it was.
                Me.Value = Decimal.Parse(CType(value, String))
            End If
        End Set
    End Property
#End Region

#Region "   GetEditingControlFormattedValue property imp "

    Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
        ' Same text as EditingControlFormattedValue, whatever the context, so the grid parses it
        ' back into a Decimal.
        Return Value.ToString(mFormatString)
    End Function

#End Region

#Region "   ApplyCellStyleToEditingControl property imp "

    Public Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        ' Copying font and colours makes the control match the cell it covers.
        Me.Font = dataGridViewCellStyle.Font
        Me.ForeColor = dataGridViewCellStyle.ForeColor
        Me.BackColor = dataGridViewCellStyle.BackColor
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

    ' Determines whether the specified key is a regular input key that the editing control should process 
    ' or a special key that the DataGridView should process.
    Public Function EditingControlWantsInputKey(ByVal key As Keys, ByVal dataGridViewWantsInputKey As Boolean) _
     As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
        ' Let the control handle the navigation keys and, when decimals are allowed, the decimal point.
        mHasTyped = True
        ' The mask removes Shift, Ctrl and Alt, so Shift+Up is treated like Up.
        Select Case key And Keys.KeyCode
            Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, _
                Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp
                ' Returning True keeps these keys in the spin box instead of letting the grid move
                ' to another cell.
                Return True
            Case Keys.Decimal, Keys.OemPeriod
                ' With no decimal places the point is not claimed by the control, so it cannot
                ' start a fraction.
                If DecimalPlaces = 0 Then
                    Return False
                End If
                Return True
            Case Else
                ' Any other key is not claimed here, so the grid decides how to handle it.
                Return False
        End Select
    End Function

#End Region

#Region "   ValueWasRegistered property imp "

    Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
        ' No preparation needs to be done.
    End Sub

    ' Implements the IDataGridViewEditingControl.RepositionEditingControlOnValueChange 
    ' property.
    Public ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            ' The control keeps its size and position when its value changes.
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

    Public Property EditingControlValueChanged() As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
        Get
            ' Set by OnValueChanged; the owning cell's EditingControlValueChanged reports this
            ' flag.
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
            ' The editing panel shows the control's own cursor.
            Return MyBase.Cursor
        End Get
    End Property

#End Region

#Region "   OnValueChanged overridable function imp "

    Protected Overrides Sub OnValueChanged(ByVal eventargs As EventArgs)
        ' Notify the DataGridView that the contents have changed.
        valueIsChanged = True
        ' Marking the cell dirty tells the grid it has an uncommitted edit to push back into the
        ' cell; this happens before the base call raises ValueChanged.
        Me.EditingControlDataGridView.NotifyCurrentCellDirty(True)
        MyBase.OnValueChanged(eventargs)
    End Sub

#End Region

End Class
