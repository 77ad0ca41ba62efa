Partial Public Class dsEBTAccountBalance
    Inherits Global.System.Data.DataSet
    
    Public Delegate Sub ParametersRowChangeEventHandler(ByVal sender As Object, ByVal e As ParametersRowChangeEvent)
    
    Public Delegate Sub CurrentRemainingBenefitsRowChangeEventHandler(ByVal sender As Object, ByVal e As CurrentRemainingBenefitsRowChangeEvent)
    
    Public Delegate Sub CurrentIssuanceRowChangeEventHandler(ByVal sender As Object, ByVal e As CurrentIssuanceRowChangeEvent)
    
    Public Delegate Sub FutureRemainingBenefitsRowChangeEventHandler(ByVal sender As Object, ByVal e As FutureRemainingBenefitsRowChangeEvent)
    
    Public Delegate Sub FutureIssuanceRowChangeEventHandler(ByVal sender As Object, ByVal e As FutureIssuanceRowChangeEvent)
    
    Public Delegate Sub FIID_ItemsRowChangeEventHandler(ByVal sender As Object, ByVal e As FIID_ItemsRowChangeEvent)
    
    Public Delegate Sub CurrentVoidRowChangeEventHandler(ByVal sender As Object, ByVal e As CurrentVoidRowChangeEvent)
    
    Public Delegate Sub FutureVoidRowChangeEventHandler(ByVal sender As Object, ByVal e As FutureVoidRowChangeEvent)
    
    Public Delegate Sub CurrentRemainingBenefits_DirectShipRowChangeEventHandler(ByVal sender As Object, ByVal e As CurrentRemainingBenefits_DirectShipRowChangeEvent)
    
    Partial Public Class FutureVoidRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodInstrumentIdNull() As Boolean
            Return Me.IsNull(Me.tableFutureVoid.FoodInstrumentIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodInstrumentIdNull()
            Me(Me.tableFutureVoid.FoodInstrumentIdColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CurrentRemainingBenefits_DirectShipRow
        Inherits Global.System.Data.DataRow
        
        Private tableCurrentRemainingBenefits_DirectShip As CurrentRemainingBenefits_DirectShipDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCurrentRemainingBenefits_DirectShip = CType(Me.Table,CurrentRemainingBenefits_DirectShipDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IssuanceNumber() As String
            Get
                Return CType(Me(Me.tableCurrentRemainingBenefits_DirectShip.IssuanceNumberColumn),String)
            End Get
            Set
                Me(Me.tableCurrentRemainingBenefits_DirectShip.IssuanceNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CatSubcat() As String
            Get
                Return CType(Me(Me.tableCurrentRemainingBenefits_DirectShip.CatSubcatColumn),String)
            End Get
            Set
                Me(Me.tableCurrentRemainingBenefits_DirectShip.CatSubcatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AvailQuantity() As String
            Get
                Try 
                    Return CType(Me(Me.tableCurrentRemainingBenefits_DirectShip.AvailQuantityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AvailQuantity' in table 'CurrentRemainingBenefits_DirectShip'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCurrentRemainingBenefits_DirectShip.AvailQuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DistributionItemId() As String
            Get
                Try 
                    Return CType(Me(Me.tableCurrentRemainingBenefits_DirectShip.DistributionItemIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DistributionItemId' in table 'CurrentRemainingBenefits_Dir"& _ 
                            "ectShip' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCurrentRemainingBenefits_DirectShip.DistributionItemIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodInstrumentId() As String
            Get
                Return CType(Me(Me.tableCurrentRemainingBenefits_DirectShip.FoodInstrumentIdColumn),String)
            End Get
            Set
                Me(Me.tableCurrentRemainingBenefits_DirectShip.FoodInstrumentIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAvailQuantityNull() As Boolean
            Return Me.IsNull(Me.tableCurrentRemainingBenefits_DirectShip.AvailQuantityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAvailQuantityNull()
            Me(Me.tableCurrentRemainingBenefits_DirectShip.AvailQuantityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDistributionItemIdNull() As Boolean
            Return Me.IsNull(Me.tableCurrentRemainingBenefits_DirectShip.DistributionItemIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDistributionItemIdNull()
            Me(Me.tableCurrentRemainingBenefits_DirectShip.DistributionItemIdColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ParametersRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ParametersRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ParametersRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ParametersRow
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CurrentRemainingBenefitsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CurrentRemainingBenefitsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As CurrentRemainingBenefitsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As CurrentRemainingBenefitsRow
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CurrentIssuanceRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CurrentIssuanceRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As CurrentIssuanceRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As CurrentIssuanceRow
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FutureRemainingBenefitsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As FutureRemainingBenefitsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As FutureRemainingBenefitsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As FutureRemainingBenefitsRow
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FutureIssuanceRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As FutureIssuanceRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As FutureIssuanceRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As FutureIssuanceRow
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FIID_ItemsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As FIID_ItemsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As FIID_ItemsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As FIID_ItemsRow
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CurrentVoidRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CurrentVoidRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As CurrentVoidRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As CurrentVoidRow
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FutureVoidRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As FutureVoidRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As FutureVoidRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As FutureVoidRow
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class CurrentRemainingBenefits_DirectShipRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CurrentRemainingBenefits_DirectShipRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As CurrentRemainingBenefits_DirectShipRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As CurrentRemainingBenefits_DirectShipRow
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
