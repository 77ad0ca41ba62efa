Imports System.ComponentModel

Namespace WIC.Windows.Calendar
Public Class ctlDaysSelection
    Inherits System.Windows.Forms.UserControl

    Private mSelectedDays As String

    Public ReadOnly Property SelectedDays() As String
        Get
            Dim options As New System.Text.StringBuilder
            Dim thisCheckbox As New CheckBox
            For Each objCurrent As Control In grpDays.Controls
                If objCurrent.GetType Is thisCheckbox.GetType Then
                    thisCheckbox = CType(objCurrent, CheckBox)
                    Select Case thisCheckbox.Text
                        Case "Monday"
                            If thisCheckbox.Checked = True Then
                                options.Append("1,")
                            End If
                        Case "Tuesday"
                            If thisCheckbox.Checked = True Then
                                options.Append("2,")
                            End If
                        Case "Wednesday"
                            If thisCheckbox.Checked = True Then
                                options.Append("3,")
                            End If
                        Case "Thursday"
                            If thisCheckbox.Checked = True Then
                                options.Append("4,")
                            End If
                        Case "Friday"
                            If thisCheckbox.Checked = True Then
                                options.Append("5,")
                            End If
                        Case "Saturday"
                            If thisCheckbox.Checked = True Then
                                options.Append("6,")
                            End If
                    End Select
                End If
            Next
            Return options.ToString
        End Get
    End Property

    Public Sub ClearAll()
        Me.chkMonday.Checked = False
        Me.chkTuesday.Checked = False
        Me.chkWednesday.Checked = False
        Me.chkThursday.Checked = False
        Me.chkFriday.Checked = False
        Me.chkSaturday.Checked = False
    End Sub

    Private Sub btnDaysMarkAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDaysMarkAll.Click
        chkMonday.Checked = True
        chkTuesday.Checked = True
        chkWednesday.Checked = True
        chkThursday.Checked = True
        chkFriday.Checked = True
        chkSaturday.Checked = True
    End Sub

    Private Sub btnDaysClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDaysClearAll.Click
        ClearAll()
    End Sub

End Class
End Namespace
