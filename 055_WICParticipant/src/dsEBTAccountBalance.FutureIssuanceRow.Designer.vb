Option Strict Off
Option Explicit On

Partial Public Class dsEBTAccountBalance
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CurrentIssuanceRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIssuedNull() As Boolean
            Return Me.IsNull(Me.tableCurrentIssuance.IssuedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIssuedNull()
            Me(Me.tableCurrentIssuance.IssuedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRemainingNull() As Boolean
            Return Me.IsNull(Me.tableCurrentIssuance.RemainingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRemainingNull()
            Me(Me.tableCurrentIssuance.RemainingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReturnedNull() As Boolean
            Return Me.IsNull(Me.tableCurrentIssuance.ReturnedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReturnedNull()
            Me(Me.tableCurrentIssuance.ReturnedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUOMNull() As Boolean
            Return Me.IsNull(Me.tableCurrentIssuance.UOMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUOMNull()
            Me(Me.tableCurrentIssuance.UOMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumParticipantsNull() As Boolean
            Return Me.IsNull(Me.tableCurrentIssuance.NumParticipantsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumParticipantsNull()
            Me(Me.tableCurrentIssuance.NumParticipantsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDistributionItemIdNull() As Boolean
            Return Me.IsNull(Me.tableCurrentIssuance.DistributionItemIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDistributionItemIdNull()
            Me(Me.tableCurrentIssuance.DistributionItemIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInitialQuantityNull() As Boolean
            Return Me.IsNull(Me.tableCurrentIssuance.InitialQuantityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInitialQuantityNull()
            Me(Me.tableCurrentIssuance.InitialQuantityColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FutureRemainingBenefitsRow
        Inherits Global.System.Data.DataRow
        
        Private tableFutureRemainingBenefits As FutureRemainingBenefitsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFutureRemainingBenefits = CType(Me.Table,FutureRemainingBenefitsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IssuanceNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureRemainingBenefits.IssuanceNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IssuanceNumber' in table 'FutureRemainingBenefits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureRemainingBenefits.IssuanceNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CatSubcat() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureRemainingBenefits.CatSubcatColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CatSubcat' in table 'FutureRemainingBenefits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureRemainingBenefits.CatSubcatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AvailQuantity() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureRemainingBenefits.AvailQuantityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AvailQuantity' in table 'FutureRemainingBenefits' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureRemainingBenefits.AvailQuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MA_HoldQuantity() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureRemainingBenefits.MA_HoldQuantityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MA_HoldQuantity' in table 'FutureRemainingBenefits' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureRemainingBenefits.MA_HoldQuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ACT_HoldQuantity() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureRemainingBenefits.ACT_HoldQuantityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ACT_HoldQuantity' in table 'FutureRemainingBenefits' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureRemainingBenefits.ACT_HoldQuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PendingInd() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureRemainingBenefits.PendingIndColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PendingInd' in table 'FutureRemainingBenefits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureRemainingBenefits.PendingIndColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIssuanceNumberNull() As Boolean
            Return Me.IsNull(Me.tableFutureRemainingBenefits.IssuanceNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIssuanceNumberNull()
            Me(Me.tableFutureRemainingBenefits.IssuanceNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCatSubcatNull() As Boolean
            Return Me.IsNull(Me.tableFutureRemainingBenefits.CatSubcatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCatSubcatNull()
            Me(Me.tableFutureRemainingBenefits.CatSubcatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAvailQuantityNull() As Boolean
            Return Me.IsNull(Me.tableFutureRemainingBenefits.AvailQuantityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAvailQuantityNull()
            Me(Me.tableFutureRemainingBenefits.AvailQuantityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMA_HoldQuantityNull() As Boolean
            Return Me.IsNull(Me.tableFutureRemainingBenefits.MA_HoldQuantityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMA_HoldQuantityNull()
            Me(Me.tableFutureRemainingBenefits.MA_HoldQuantityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsACT_HoldQuantityNull() As Boolean
            Return Me.IsNull(Me.tableFutureRemainingBenefits.ACT_HoldQuantityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetACT_HoldQuantityNull()
            Me(Me.tableFutureRemainingBenefits.ACT_HoldQuantityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPendingIndNull() As Boolean
            Return Me.IsNull(Me.tableFutureRemainingBenefits.PendingIndColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPendingIndNull()
            Me(Me.tableFutureRemainingBenefits.PendingIndColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FutureIssuanceRow
        Inherits Global.System.Data.DataRow
        
        Private tableFutureIssuance As FutureIssuanceDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFutureIssuance = CType(Me.Table,FutureIssuanceDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PK_Category() As String
            Get
                Return CType(Me(Me.tableFutureIssuance.PK_CategoryColumn),String)
            End Get
            Set
                Me(Me.tableFutureIssuance.PK_CategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PK_SubCategory() As String
            Get
                Return CType(Me(Me.tableFutureIssuance.PK_SubCategoryColumn),String)
            End Get
            Set
                Me(Me.tableFutureIssuance.PK_SubCategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Food() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureIssuance.FoodColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Food' in table 'FutureIssuance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureIssuance.FoodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Issued() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureIssuance.IssuedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Issued' in table 'FutureIssuance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureIssuance.IssuedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Remaining() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureIssuance.RemainingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Remaining' in table 'FutureIssuance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureIssuance.RemainingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Returned() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureIssuance.ReturnedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Returned' in table 'FutureIssuance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureIssuance.ReturnedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UOM() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureIssuance.UOMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UOM' in table 'FutureIssuance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureIssuance.UOMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NumParticipants() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureIssuance.NumParticipantsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumParticipants' in table 'FutureIssuance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureIssuance.NumParticipantsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DistributionItemId() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureIssuance.DistributionItemIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DistributionItemId' in table 'FutureIssuance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureIssuance.DistributionItemIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InitialQuantity() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureIssuance.InitialQuantityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InitialQuantity' in table 'FutureIssuance' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureIssuance.InitialQuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodNull() As Boolean
            Return Me.IsNull(Me.tableFutureIssuance.FoodColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodNull()
            Me(Me.tableFutureIssuance.FoodColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIssuedNull() As Boolean
            Return Me.IsNull(Me.tableFutureIssuance.IssuedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIssuedNull()
            Me(Me.tableFutureIssuance.IssuedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRemainingNull() As Boolean
            Return Me.IsNull(Me.tableFutureIssuance.RemainingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRemainingNull()
            Me(Me.tableFutureIssuance.RemainingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReturnedNull() As Boolean
            Return Me.IsNull(Me.tableFutureIssuance.ReturnedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReturnedNull()
            Me(Me.tableFutureIssuance.ReturnedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUOMNull() As Boolean
            Return Me.IsNull(Me.tableFutureIssuance.UOMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUOMNull()
            Me(Me.tableFutureIssuance.UOMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNumParticipantsNull() As Boolean
            Return Me.IsNull(Me.tableFutureIssuance.NumParticipantsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNumParticipantsNull()
            Me(Me.tableFutureIssuance.NumParticipantsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDistributionItemIdNull() As Boolean
            Return Me.IsNull(Me.tableFutureIssuance.DistributionItemIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDistributionItemIdNull()
            Me(Me.tableFutureIssuance.DistributionItemIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInitialQuantityNull() As Boolean
            Return Me.IsNull(Me.tableFutureIssuance.InitialQuantityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInitialQuantityNull()
            Me(Me.tableFutureIssuance.InitialQuantityColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class FIID_ItemsRow
        Inherits Global.System.Data.DataRow
        
        Private tableFIID_Items As FIID_ItemsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFIID_Items = CType(Me.Table,FIID_ItemsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DetailItemId() As String
            Get
                Try 
                    Return CType(Me(Me.tableFIID_Items.DetailItemIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DetailItemId' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.DetailItemIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodInstrumentId() As String
            Get
                Try 
                    Return CType(Me(Me.tableFIID_Items.FoodInstrumentIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodInstrumentId' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.FoodInstrumentIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodCategoryCd() As String
            Get
                Try 
                    Return CType(Me(Me.tableFIID_Items.FoodCategoryCdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodCategoryCd' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.FoodCategoryCdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodSubcategoryCd() As String
            Get
                Try 
                    Return CType(Me(Me.tableFIID_Items.FoodSubcategoryCdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodSubcategoryCd' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.FoodSubcategoryCdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DistributionItemId() As String
            Get
                Try 
                    Return CType(Me(Me.tableFIID_Items.DistributionItemIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DistributionItemId' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.DistributionItemIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ItemQuantity() As String
            Get
                Try 
                    Return CType(Me(Me.tableFIID_Items.ItemQuantityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ItemQuantity' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.ItemQuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransactionTypeID() As String
            Get
                Try 
                    Return CType(Me(Me.tableFIID_Items.TransactionTypeIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransactionTypeID' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.TransactionTypeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateUserId() As String
            Get
                Try 
                    Return CType(Me(Me.tableFIID_Items.CreateUserIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreateUserId' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.CreateUserIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CreateDtTm() As String
            Get
                Try 
                    Return CType(Me(Me.tableFIID_Items.CreateDtTmColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CreateDtTm' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.CreateDtTmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModifyUserId() As String
            Get
                Try 
                    Return CType(Me(Me.tableFIID_Items.ModifyUserIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifyUserId' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.ModifyUserIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ModifyDtTm() As String
            Get
                Try 
                    Return CType(Me(Me.tableFIID_Items.ModifyDtTmColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ModifyDtTm' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.ModifyDtTmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HouseholdChangeEbtId() As String
            Get
                Try 
                    Return CType(Me(Me.tableFIID_Items.HouseholdChangeEbtIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HouseholdChangeEbtId' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.HouseholdChangeEbtIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodInstrumentSetId() As String
            Get
                Try 
                    Return CType(Me(Me.tableFIID_Items.FoodInstrumentSetIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodInstrumentSetId' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.FoodInstrumentSetIdColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
