Imports Infragistics.Shared
''' <summary>
''' Wraps a clinic list box that can be swapped through List.
''' </summary>
Public Class MultiSelectClinicList

    Dim WithEvents tt As New ToolTip

    Public Property List() As ListBox
        Get
            Return Me.ctlList
        End Get
        Set(ByVal value As ListBox)
            Me.ctlList = value
        End Set
    End Property

    Private Sub MultiSelectClinicList_Load(ByVal sender As Object, _
                         ByVal e As System.EventArgs) Handles MyBase.Load

        If Me.ctlList Is Nothing Then Return

        ' The first item is cast to DataRowView, so the list must be bound to data rows. It is
        ' selected and the list is sized to fill the control, only when there are items.
        If Me.ctlList.Items IsNot Nothing AndAlso Me.ctlList.Items.Count > 0 Then
            Me.ctlList.SelectedItem = CType(Me.ctlList.Items(0), DataRowView)
            Me.ctlList.Height = Me.ClientSize.Height
            Me.ctlList.Width = Me.ClientSize.Width

            Me.Controls.Add(Me.ctlList)
        End If
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' this is a private Windows message and you can find it 
        ' under the WinUser.h file
        Const WM_NCHITTEST As Int32 = &H84
        ' store the current message
        MyBase.WndProc(m)
        ' if the message was WM_NCHITTEST and if the mouse is over 
        ' the form then hide the tooltip
        If m.Msg = WM_NCHITTEST AndAlso _
            Me.ClientRectangle.Contains(Me.PointToClient(MousePosition)) Then
            ' Setting AutomaticDelay to 2000 ms also sets the other delays (auto-pop 20000, reshow
            ' 400). InitialDelay comes after so it is not reset to 2000.
            With tt
                .Hide(Me)
                .AutomaticDelay = 2000
                .InitialDelay = 1
            End With
        End If
    End Sub
End Class
