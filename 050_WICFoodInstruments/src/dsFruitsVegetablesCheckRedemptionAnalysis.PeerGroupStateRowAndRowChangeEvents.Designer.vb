Option Strict Off
Option Explicit On

Partial Public Class dsFruitsVegetablesCheckRedemptionAnalysis
    Inherits Global.System.Data.DataSet
    
    Public Delegate Sub FruitsVegetablesCheckRedemptionAnalysisVendorRowChangeEventHandler(ByVal sender As Object, ByVal e As FruitsVegetablesCheckRedemptionAnalysisVendorRowChangeEvent)
    
    Public Delegate Sub FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowChangeEventHandler(ByVal sender As Object, ByVal e As FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowChangeEvent)
    
    Public Delegate Sub FruitsVegetablesCheckRedemptionAnalysisVendorStateRowChangeEventHandler(ByVal sender As Object, ByVal e As FruitsVegetablesCheckRedemptionAnalysisVendorStateRowChangeEvent)
    
    Public Delegate Sub FruitsVegetablesCheckRedemptionAnalysisPeerGroupRowChangeEventHandler(ByVal sender As Object, ByVal e As FruitsVegetablesCheckRedemptionAnalysisPeerGroupRowChangeEvent)
    
    Public Delegate Sub FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowChangeEventHandler(ByVal sender As Object, ByVal e As FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowChangeEvent)
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow
        Inherits Global.System.Data.DataRow
        
        Private tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState As FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState = CType(Me.Table,FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STAMPNUMBERCNT1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.STAMPNUMBERCNT1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STAMPNUMBERCNT1' in table 'FruitsVegetablesCheckRedemption"& _ 
                            "AnalysisPeerGroupState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.STAMPNUMBERCNT1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OBLIGATIONAMT4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.OBLIGATIONAMT4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OBLIGATIONAMT4' in table 'FruitsVegetablesCheckRedemptionA"& _ 
                            "nalysisPeerGroupState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.OBLIGATIONAMT4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UCnt4() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.UCnt4Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UCnt4' in table 'FruitsVegetablesCheckRedemptionAnalysisPee"& _ 
                            "rGroupState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.UCnt4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UDiff4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.UDiff4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UDiff4' in table 'FruitsVegetablesCheckRedemptionAnalysisP"& _ 
                            "eerGroupState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.UDiff4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UAmt4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.UAmt4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UAmt4' in table 'FruitsVegetablesCheckRedemptionAnalysisPee"& _ 
                            "rGroupState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.UAmt4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FCnt4() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.FCnt4Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FCnt4' in table 'FruitsVegetablesCheckRedemptionAnalysisPee"& _ 
                            "rGroupState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.FCnt4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAmt4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.FAmt4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAmt4' in table 'FruitsVegetablesCheckRedemptionAnalysisPee"& _ 
                            "rGroupState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.FAmt4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OCnt4() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.OCnt4Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OCnt4' in table 'FruitsVegetablesCheckRedemptionAnalysisPee"& _ 
                            "rGroupState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.OCnt4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ODiff4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.ODiff4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ODiff4' in table 'FruitsVegetablesCheckRedemptionAnalysisP"& _ 
                            "eerGroupState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.ODiff4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OAmt4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.OAmt4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OAmt4' in table 'FruitsVegetablesCheckRedemptionAnalysisPee"& _ 
                            "rGroupState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.OAmt4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTAMPNUMBERCNT1Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.STAMPNUMBERCNT1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTAMPNUMBERCNT1Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.STAMPNUMBERCNT1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOBLIGATIONAMT4Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.OBLIGATIONAMT4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOBLIGATIONAMT4Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.OBLIGATIONAMT4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUCnt4Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.UCnt4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUCnt4Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.UCnt4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUDiff4Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.UDiff4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUDiff4Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.UDiff4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUAmt4Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.UAmt4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUAmt4Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.UAmt4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFCnt4Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.FCnt4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFCnt4Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.FCnt4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAmt4Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.FAmt4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAmt4Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.FAmt4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOCnt4Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.OCnt4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOCnt4Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.OCnt4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsODiff4Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.ODiff4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetODiff4Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.ODiff4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOAmt4Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.OAmt4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOAmt4Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroupState.OAmt4Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FruitsVegetablesCheckRedemptionAnalysisVendorRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As FruitsVegetablesCheckRedemptionAnalysisVendorRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As FruitsVegetablesCheckRedemptionAnalysisVendorRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As FruitsVegetablesCheckRedemptionAnalysisVendorRow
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
    Public Class FruitsVegetablesCheckRedemptionAnalysisVendorCountyRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As FruitsVegetablesCheckRedemptionAnalysisVendorCountyRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As FruitsVegetablesCheckRedemptionAnalysisVendorCountyRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As FruitsVegetablesCheckRedemptionAnalysisVendorCountyRow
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
    Public Class FruitsVegetablesCheckRedemptionAnalysisVendorStateRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As FruitsVegetablesCheckRedemptionAnalysisVendorStateRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As FruitsVegetablesCheckRedemptionAnalysisVendorStateRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As FruitsVegetablesCheckRedemptionAnalysisVendorStateRow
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
    Public Class FruitsVegetablesCheckRedemptionAnalysisPeerGroupRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As FruitsVegetablesCheckRedemptionAnalysisPeerGroupRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As FruitsVegetablesCheckRedemptionAnalysisPeerGroupRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As FruitsVegetablesCheckRedemptionAnalysisPeerGroupRow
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
    Public Class FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As FruitsVegetablesCheckRedemptionAnalysisPeerGroupStateRow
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
End Class
