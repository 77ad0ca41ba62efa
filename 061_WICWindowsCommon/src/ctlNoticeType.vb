''' <summary>
''' A user control that tracks which notice kind was picked on two radio buttons; click handlers and
''' the getter share one stored value, and a flag can force the report kind.
''' </summary>
Public Class ctlNoticeType
    Inherits System.Windows.Forms.UserControl

    Private mShowReportInsteadPostCard As Boolean
    ''' <summary>
    ''' The getter also writes this field, so after the flag forced ntReport, clearing the flag with
    ''' no button checked still returns ntReport.
    ''' </summary>
    Private SelectedTypeId As NoticeTypeEnumType

    Public Property ShowReportInsteadPostCard() As Boolean
        Get
            Return mShowReportInsteadPostCard
        End Get
        Set(ByVal Value As Boolean)
            mShowReportInsteadPostCard = Value
        End Set
    End Property

    ''' <summary>
    ''' When ShowReportInsteadPostCard is set, ntReport is always returned, whatever button is
    ''' checked. If neither button is checked, the last stored value is returned.
    ''' </summary>
    Public ReadOnly Property getSelectedTypeId() As NoticeTypeEnumType
        Get
            If mShowReportInsteadPostCard Then
                SelectedTypeId = NoticeTypeEnumType.ntReport
            ElseIf radLetter.Checked Then
                SelectedTypeId = NoticeTypeEnumType.ntLetter
            ElseIf radPostcard.Checked Then
                SelectedTypeId = NoticeTypeEnumType.ntPostCard
            End If
            Return SelectedTypeId
        End Get
    End Property

    Private Sub radLetter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radLetter.Click
        ' Storing on click keeps the getter's fallback at the latest pick.
        SelectedTypeId = NoticeTypeEnumType.ntLetter
    End Sub

    Private Sub radPostcard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radPostcard.Click
        SelectedTypeId = NoticeTypeEnumType.ntPostCard
    End Sub
End Class
