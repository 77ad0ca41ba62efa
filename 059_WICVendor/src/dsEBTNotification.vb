' Handles the EBTNotification table's row-changing event, which ADO.NET raises before a row change
' takes effect.
Partial Class dsEBTNotification
    Partial Public Class EBTNotificationDataTable


        ''' <summary>
        ''' The Handles clause wires this up automatically, so no AddHandler call is needed.
        ''' </summary>
        Private Sub EBTNotificationDataTable_EBTNotificationRowChanging(ByVal sender As System.Object, ByVal e As EBTNotificationRowChangeEvent) Handles Me.EBTNotificationRowChanging

        End Sub

    End Class

End Class
