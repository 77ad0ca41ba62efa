Friend Class dsGranteex

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
    End Sub
End Class
