' A small working stand-in for the Infragistics WinForms controls, written for this project.
' Infragistics.Win.UltraDataGridView: editor columns for a DataGridView. They are text columns;
' the numeric and currency columns format their numbers from the input mask ("$n,nnn.nn").

Namespace Infragistics.Win.UltraDataGridView

    Public MustInherit Class UltraEditorColumnBase
        Inherits DataGridViewTextBoxColumn

        Private mMaskInput As String = ""

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The container argument is ignored here, so the column is neither added to the given
        ''' container nor disposed with it; the library's constructor, like other WinForms
        ''' components built this way, adds the column to the container it is given.
        ''' </summary>
        Public Sub New(ByVal container As IContainer)
        End Sub

        Public Property DefaultNewRowValue() As Object
        Public Property DisplayStyle() As EmbeddableElementDisplayStyle
        Public Property SpinButtonAlignment() As SpinButtonDisplayStyle
        Public Property PadChar() As Char
        Public Property PromptChar() As Char
        Public Property Nullable() As Boolean = True
        Public Property MinValue() As Object
        Public Property MaxValue() As Object

        Public Property MaskInput() As String
            Get
                Return mMaskInput
            End Get
            Set(ByVal value As String)
                mMaskInput = If(value, "")
                MaskChanged()
            End Set
        End Property

        Protected Overridable Sub MaskChanged()
        End Sub

        ''' <summary>The .NET number format of a numeric mask: "$nn,nnn.nn" gives "$#,##0.00".</summary>
        Protected Function NumberFormat() As String
            Dim m As String = mMaskInput
            If m = "" Then Return ""
            Dim fmt As String = If(m.Contains(","), "#,##0", "0")
            Dim dot As Integer = m.IndexOf("."c)
            If dot >= 0 Then
                Dim decimals As Integer = m.Substring(dot + 1).Count(Function(c) c = "n"c OrElse c = "9"c OrElse c = "#"c)
                If decimals > 0 Then fmt &= "." & New String("0"c, decimals)
            End If
            If m.StartsWith("$") Then fmt = "$" & fmt
            Return fmt
        End Function

        Public Overrides Function Clone() As Object
            Dim c As UltraEditorColumnBase = DirectCast(MyBase.Clone(), UltraEditorColumnBase)
            c.mMaskInput = mMaskInput
            c.DefaultNewRowValue = DefaultNewRowValue
            c.PadChar = PadChar
            c.PromptChar = PromptChar
            Return c
        End Function
    End Class

    Public Class UltraMaskEditorColumn
        Inherits UltraEditorColumnBase

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
        End Sub
    End Class

    Public Class UltraNumericEditorColumn
        Inherits UltraEditorColumnBase

        Public Sub New()
            DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
        End Sub

        Protected Overrides Sub MaskChanged()
            DefaultCellStyle.Format = NumberFormat()
        End Sub
    End Class

    Public Class UltraCurrencyEditorColumn
        Inherits UltraEditorColumnBase

        Public Sub New()
            DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DefaultCellStyle.Format = "$#,##0.00"
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
        End Sub

        Protected Overrides Sub MaskChanged()
            Dim f As String = NumberFormat()
            DefaultCellStyle.Format = If(f = "", "$#,##0.00", f)
        End Sub
    End Class

End Namespace
