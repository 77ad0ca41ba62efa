Option Strict Off
Option Explicit On

Partial Public Class dsClinicActivity
    Inherits Global.System.Data.DataSet
    
    Public Delegate Sub StateClinicActivityRowChangeEventHandler(ByVal sender As Object, ByVal e As StateClinicActivityRowChangeEvent)
    
    Public Delegate Sub ClinicActivityRowChangeEventHandler(ByVal sender As Object, ByVal e As ClinicActivityRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ClinicActivityRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ClinicActivityRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ClinicActivityRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ClinicActivityRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class StateClinicActivityRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As StateClinicActivityRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As StateClinicActivityRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As StateClinicActivityRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    Partial Public Class StateClinicActivityRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetADecNull()
            Me(Me.tableStateClinicActivity.ADecColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAJanNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.AJanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAJanNull()
            Me(Me.tableStateClinicActivity.AJanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAFebNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.AFebColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAFebNull()
            Me(Me.tableStateClinicActivity.AFebColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAMarNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.AMarColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAMarNull()
            Me(Me.tableStateClinicActivity.AMarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAAprNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.AAprColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAAprNull()
            Me(Me.tableStateClinicActivity.AAprColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAMayNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.AMayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAMayNull()
            Me(Me.tableStateClinicActivity.AMayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAJunNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.AJunColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAJunNull()
            Me(Me.tableStateClinicActivity.AJunColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAJulNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.AJulColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAJulNull()
            Me(Me.tableStateClinicActivity.AJulColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAAugNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.AAugColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAAugNull()
            Me(Me.tableStateClinicActivity.AAugColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsASepNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.ASepColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetASepNull()
            Me(Me.tableStateClinicActivity.ASepColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
