Imports System.ComponentModel

Namespace WIC.Windows.Calendar
Public Class ctlWeeksSelection
    Inherits System.Windows.Forms.UserControl

    Private mSelectedWeeks As String

    Public ReadOnly Property SelectedWeeks() As String
        Get
            Dim options As New System.Text.StringBuilder
            Dim thisCheckbox As New CheckBox
            For Each objCurrent As Control In grpServiceSiteOpen.Controls
                If objCurrent.GetType Is thisCheckbox.GetType Then
                    thisCheckbox = CType(objCurrent, CheckBox)
                    Select Case thisCheckbox.Text
                        Case "Week 1"
                            If thisCheckbox.Checked = True Then
                                options.Append("1,")
                            End If
                        Case "Week 2"
                            If thisCheckbox.Checked = True Then
                                options.Append("2,")
                            End If
                        Case "Week 3"
                            If thisCheckbox.Checked = True Then
                                options.Append("3,")
                            End If
                        Case "Week 4"
                            If thisCheckbox.Checked = True Then
                                options.Append("4,")
                            End If
                        Case "Week 5"
                            If thisCheckbox.Checked = True Then
                                options.Append("5,")
                            End If
                    End Select
                End If
            Next
            Return options.ToString
        End Get
    End Property

    Public Sub ClearAll()
        Me.chkWeek1.Checked = False
        Me.chkWeek2.Checked = False
        Me.chkWeek3.Checked = False
        Me.chkWeek4.Checked = False
        Me.chkWeek5.Checked = False
    End Sub

    Private Sub btnOpenMarkAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenMarkAll.Click
        chkWeek1.Checked = True
        chkWeek2.Checked = True
        chkWeek3.Checked = True
        chkWeek4.Checked = True
        chkWeek5.Checked = True
    End Sub

    Private Sub btnOpenClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenClearAll.Click
        ClearAll()
    End Sub

    Private Sub grpServiceSiteOpen_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpServiceSiteOpen.Enter

    End Sub

End Class
End Namespace
