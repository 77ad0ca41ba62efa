' Column whose cells are DataGridViewDecimalCell. Its MinValue, MaxValue and FormatString read and
' write only the cell template, and new cells get these settings when the grid clones the
' template.
Imports System.ComponentModel

Public Class DataGridViewDecimalColumn : Inherits DataGridViewColumn
    Public Sub New()
        MyBase.New(New DataGridViewDecimalCell())
    End Sub

    ''' <summary>
    ''' The limits are exposed as strings, so a non-numeric setter value makes CType throw. Every
    ''' property here needs a non-null CellTemplate.
    ''' </summary>
    <Description("Minimum Value Allowed"), _
            Browsable(True)> _
    Public Property MinValue() As String
        Get
            Return CType(Me.CellTemplate, DataGridViewDecimalCell).MinValue
        End Get
        Set(ByVal value As String)
            CType(Me.CellTemplate, DataGridViewDecimalCell).MinValue = CType(value, Decimal)
        End Set
    End Property

    <Description("Maximum Value Allowed"), _
            Browsable(True)> _
    Public Property MaxValue() As String
        Get
            Return CType(Me.CellTemplate, DataGridViewDecimalCell).MaxValue
        End Get
        Set(ByVal value As String)
            CType(Me.CellTemplate, DataGridViewDecimalCell).MaxValue = CType(value, Decimal)
        End Set
    End Property

    <Browsable(True), Description("Format String")> _
    Public Property FormatString() As String
        Get
            Return CType(Me.CellTemplate, DataGridViewDecimalCell).FormatString
        End Get
        Set(ByVal value As String)
            CType(Me.CellTemplate, DataGridViewDecimalCell).FormatString = value
            ' The format also goes into the column's default style, so cells display it without a
            ' style of their own.
            Me.DefaultCellStyle.Format = value
        End Set
    End Property

    Public Overrides Property CellTemplate() As DataGridViewCell
        Get
            Return MyBase.CellTemplate
        End Get
        Set(ByVal value As DataGridViewCell)

            ' Ensure that the cell used for the template is a DataGridViewDecimalCell.
            If value IsNot Nothing AndAlso Not GetType(DataGridViewDecimalCell) _
                   .IsAssignableFrom(value.GetType()) Then

                Throw New InvalidCastException("Must be a DataGridViewDecimalCell")
            End If
            MyBase.CellTemplate = value
        End Set
    End Property
End Class
