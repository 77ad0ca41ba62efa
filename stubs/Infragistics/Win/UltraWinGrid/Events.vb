' A small working stand-in for the Infragistics WinForms controls, written for this project.
' Infragistics.Win.UltraWinGrid: the event data of the grid and the combo.

Namespace Infragistics.Win.UltraWinGrid

    Public Class InitializeLayoutEventArgs
        Inherits EventArgs
        Private ReadOnly mLayout As UltraGridLayout

        Public Sub New(ByVal layout As UltraGridLayout)
            mLayout = layout
        End Sub

        Public ReadOnly Property Layout() As UltraGridLayout
            Get
                Return mLayout
            End Get
        End Property
    End Class

    Public Class InitializeRowEventArgs
        Inherits EventArgs
        Private ReadOnly mRow As UltraGridRow
        Private ReadOnly mReInitialize As Boolean

        Public Sub New(ByVal row As UltraGridRow, ByVal reInitialize As Boolean)
            mRow = row
            mReInitialize = reInitialize
        End Sub

        Public ReadOnly Property Row() As UltraGridRow
            Get
                Return mRow
            End Get
        End Property

        Public ReadOnly Property ReInitialize() As Boolean
            Get
                Return mReInitialize
            End Get
        End Property
    End Class

    Public Class RowEventArgs
        Inherits EventArgs
        Private ReadOnly mRow As UltraGridRow

        Public Sub New(ByVal row As UltraGridRow)
            mRow = row
        End Sub

        Public ReadOnly Property Row() As UltraGridRow
            Get
                Return mRow
            End Get
        End Property
    End Class

    Public Class CancelableRowEventArgs
        Inherits CancelEventArgs
        Private ReadOnly mRow As UltraGridRow

        Public Sub New(ByVal row As UltraGridRow)
            mRow = row
        End Sub

        Public ReadOnly Property Row() As UltraGridRow
            Get
                Return mRow
            End Get
        End Property
    End Class

    Public Class DoubleClickRowEventArgs
        Inherits RowEventArgs

        Public Sub New(ByVal row As UltraGridRow)
            MyBase.New(row)
        End Sub
    End Class

    ''' <summary>The row chosen in a combo; Nothing when the choice was cleared.</summary>
    Public Class RowSelectedEventArgs
        Inherits EventArgs
        Private ReadOnly mRow As UltraGridRow

        Public Sub New(ByVal row As UltraGridRow)
            mRow = row
        End Sub

        Public ReadOnly Property Row() As UltraGridRow
            Get
                Return mRow
            End Get
        End Property
    End Class

    Public Class CellEventArgs
        Inherits EventArgs
        Private ReadOnly mCell As UltraGridCell

        Public Sub New(ByVal cell As UltraGridCell)
            mCell = cell
        End Sub

        Public ReadOnly Property Cell() As UltraGridCell
            Get
                Return mCell
            End Get
        End Property
    End Class

    Public Class CancelableCellEventArgs
        Inherits CancelEventArgs
        Private ReadOnly mCell As UltraGridCell

        Public Sub New(ByVal cell As UltraGridCell)
            mCell = cell
        End Sub

        Public ReadOnly Property Cell() As UltraGridCell
            Get
                Return mCell
            End Get
        End Property
    End Class

    Public Class ClickCellEventArgs
        Inherits CellEventArgs

        Public Sub New(ByVal cell As UltraGridCell)
            MyBase.New(cell)
        End Sub
    End Class

    Public Class DoubleClickCellEventArgs
        Inherits CellEventArgs

        Public Sub New(ByVal cell As UltraGridCell)
            MyBase.New(cell)
        End Sub
    End Class

    Public Class AfterSelectChangeEventArgs
        Inherits EventArgs
        Private ReadOnly mType As Type

        Public Sub New(ByVal type As Type)
            mType = type
        End Sub

        ''' <summary>What kind of thing was selected: UltraGridRow or UltraGridCell.</summary>
        Public ReadOnly Property Type() As Type
            Get
                Return mType
            End Get
        End Property
    End Class

    Public Class BeforeUltraGridPerformActionEventArgs
        Inherits CancelEventArgs
        Private ReadOnly mAction As UltraGridAction

        Public Sub New(ByVal action As UltraGridAction)
            mAction = action
        End Sub

        Public ReadOnly Property UltraGridAction() As UltraGridAction
            Get
                Return mAction
            End Get
        End Property
    End Class

    Public Class AfterUltraGridPerformActionEventArgs
        Inherits EventArgs
        Private ReadOnly mAction As UltraGridAction

        Public Sub New(ByVal action As UltraGridAction)
            mAction = action
        End Sub

        Public ReadOnly Property UltraGridAction() As UltraGridAction
            Get
                Return mAction
            End Get
        End Property
    End Class

    Public Class BeforeRowsDeletedEventArgs
        Inherits CancelEventArgs
        Private ReadOnly mRows As UltraGridRow()

        Public Sub New(ByVal rows As UltraGridRow(), ByVal displayPromptMsg As Boolean)
            mRows = rows
            Me.DisplayPromptMsg = displayPromptMsg
        End Sub

        Public ReadOnly Property Rows() As UltraGridRow()
            Get
                Return mRows
            End Get
        End Property

        Public Property DisplayPromptMsg() As Boolean
    End Class

    Public Delegate Sub PaintRowEventHandler(ByVal e As PaintEventArgs, ByVal p As Point, ByVal row As UltraGridRow)

End Namespace
