' Grid cell that holds a Decimal value along with the limits and format used to edit it. When
' editing starts, it makes sure the grid's editor is a DataGridViewDecimalControl, copies
' MinValue, MaxValue and FormatString into it, and then loads the cell's value as formatted text.
' Clone copies all three settings, so cells made from a column's template keep them.
Imports System.ComponentModel

Public Class DataGridViewDecimalCell
    Inherits DataGridViewTextBoxCell

    ''' <summary>
    ''' Defaults show at most two decimals, and the limits span the Int32 range.
    ''' </summary>
    Private mFormatString As String = "####0.##"
    Private mMaxValue As Decimal = 2147483647
    Private mMinValue As Decimal = -2147483648

    Public Sub New()
        ' Do nothing 
    End Sub

    <Browsable(True)> _
    Public Property MinValue() As Decimal
        Get
            Return mMinValue
        End Get
        Set(ByVal Value As Decimal)
            mMinValue = Value
        End Set
    End Property

    <Browsable(True)> _
    Public Property MaxValue() As Decimal
        Get
            Return mMaxValue
        End Get
        Set(ByVal Value As Decimal)
            mMaxValue = Value
        End Set
    End Property

    <Browsable(True)> _
    Public Property FormatString() As String
        Get
            Return mFormatString
        End Get
        Set(ByVal Value As String)
            mFormatString = Value
            ' The typing limit follows the format's length, so "####0.##" allows 8 characters, and
            ' the display format goes into the cell's own style.
            MyBase.MaxInputLength = mFormatString.Length
            MyBase.Style.Format = mFormatString
        End Set
    End Property

    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle)

        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, _
                 dataGridViewCellStyle)
        ' Mono's text box cell puts its own text box in as the grid's editor (Windows Forms keeps the one EditType
        ' names, already joined to its grid): the editor of EditType goes back in its place.
        If Not TypeOf MyBase.DataGridView.EditingControl Is DataGridViewDecimalControl Then
            Dim editor As New DataGridViewDecimalControl With {.EditingControlDataGridView = MyBase.DataGridView}
            ' The public EditingControl cannot be assigned, so the replacement is written through
            ' the grid's non-public property by reflection.
            GetType(DataGridView).GetProperty("EditingControlInternal", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(MyBase.DataGridView, editor)
        End If

        Dim ctl As DataGridViewDecimalControl = _
         CType(MyBase.DataGridView.EditingControl, DataGridViewDecimalControl)
        ' Limits and format are copied on every edit, so a change to this cell takes effect the
        ' next time it is edited.
        ctl.MinValue = mMinValue
        ctl.MaxValue = mMaxValue
        ctl.FormatString = mFormatString

        ' A missing or DBNull value opens as "0". Otherwise the value is shown in the cell's
        ' format, so 1234.5 with "####0.##" opens as "1234.5".
        If Me.Value Is Nothing OrElse IsDBNull(Me.Value) Then
            ctl.Text = "0"
        Else
            ctl.Text = Format(CDec(Me.Value), mFormatString)
        End If


    End Sub

    Public Overrides ReadOnly Property EditType() As System.Type
        Get
            Return GetType(DataGridViewDecimalControl)
        End Get

    End Property

    Protected Overrides Function SetValue(ByVal rowIndex As Integer, ByVal value As Object) As Boolean
        Return MyBase.SetValue(rowIndex, value)
    End Function

    Public Overloads Property Value() As Object
        Get
            Return MyBase.Value
        End Get
        Set(ByVal Value As Object)
            MyBase.Value = Value
        End Set
    End Property

    Public Overrides ReadOnly Property ValueType() As System.Type
        Get
            Return GetType(Decimal)
        End Get
    End Property

    Public Overrides ReadOnly Property DefaultNewRowValue() As Object
        Get
            ' New rows start as the text "0", the same text an empty value opens with.
            Return "0"
        End Get
    End Property

    Public Overrides Function Clone() As Object
        Dim NewCell As DataGridViewDecimalCell
        NewCell = CType(MyBase.Clone, DataGridViewDecimalCell)
        ' Going through the FormatString property also reapplies MaxInputLength and Style.Format
        ' on the copy.
        NewCell.FormatString = Me.FormatString
        NewCell.MinValue = Me.MinValue
        NewCell.MaxValue = Me.MaxValue
        Return NewCell
    End Function

End Class
