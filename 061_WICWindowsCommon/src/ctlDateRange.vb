' Two date-entry controls, uccFrom and uccTo, are exposed as a from/to date range. StartDate and
' EndDate read straight from the controls and return DateTime.MinValue when a control holds
' DBNull. When set, they write only the date part as short-date text. Edits in the From control
' are passed on to the host as FromDateChanged.
Imports System.Windows.Forms

Public Class ctlDateRange
    Inherits System.Windows.Forms.UserControl

    Private mStartDate As System.DateTime
    Private mEndDate As System.DateTime
#Region " Properties "

    Public Property StartDate() As System.DateTime
        Get
            ' An empty control reports DBNull, so callers get MinValue as the "no date" result and
            ' must test for it.
            If uccFrom.Value Is System.DBNull.Value Then
                Return CDate(System.DateTime.MinValue)
            Else

                Return CDate(uccFrom.Value)
            End If
        End Get
        Set(ByVal Value As System.DateTime)
            mStartDate = Value
            uccFrom.Value = mStartDate.ToShortDateString
        End Set
    End Property

    Public Property EndDate() As System.DateTime
        Get
            If uccTo.Value Is System.DBNull.Value Then
                Return CDate(System.DateTime.MinValue)
            Else

                Return CDate(uccTo.Value)
            End If
        End Get
        Set(ByVal Value As System.DateTime)
            ' The round trip through short-date text drops the time of day, so mEndDate holds
            ' midnight of the given day.
            mEndDate = CDate(Value.ToShortDateString)
            uccTo.Value = Value.ToShortDateString
        End Set
    End Property

#End Region

#Region " Methods "
    Public Sub ClearDateValues()
        uccFrom.Text = ""
        uccTo.Text = ""
    End Sub
#End Region

    Public Event FromDateChanged()

#Region "Controls Events"

    Private Sub uccFrom_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles uccFrom.Enter
        uccFrom.SelectAll()
    End Sub

    Private Sub uccTo_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles uccTo.Enter
        uccTo.SelectAll()
    End Sub
    Private Sub uccFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uccFrom.ValueChanged
        ' Only the From control raises a change event; edits in the To control are not reported.
        RaiseEvent FromDateChanged()
    End Sub
#End Region

End Class
