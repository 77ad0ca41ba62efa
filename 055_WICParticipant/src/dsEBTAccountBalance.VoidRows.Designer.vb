Partial Public Class dsEBTAccountBalance
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class FIID_ItemsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EbtIssuanceNbr() As String
            Get
                Try 
                    Return CType(Me(Me.tableFIID_Items.EbtIssuanceNbrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EbtIssuanceNbr' in table 'FIID_Items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFIID_Items.EbtIssuanceNbrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDetailItemIdNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.DetailItemIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDetailItemIdNull()
            Me(Me.tableFIID_Items.DetailItemIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodInstrumentIdNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.FoodInstrumentIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodInstrumentIdNull()
            Me(Me.tableFIID_Items.FoodInstrumentIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodCategoryCdNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.FoodCategoryCdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodCategoryCdNull()
            Me(Me.tableFIID_Items.FoodCategoryCdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodSubcategoryCdNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.FoodSubcategoryCdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodSubcategoryCdNull()
            Me(Me.tableFIID_Items.FoodSubcategoryCdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDistributionItemIdNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.DistributionItemIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDistributionItemIdNull()
            Me(Me.tableFIID_Items.DistributionItemIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsItemQuantityNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.ItemQuantityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetItemQuantityNull()
            Me(Me.tableFIID_Items.ItemQuantityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransactionTypeIDNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.TransactionTypeIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransactionTypeIDNull()
            Me(Me.tableFIID_Items.TransactionTypeIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreateUserIdNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.CreateUserIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreateUserIdNull()
            Me(Me.tableFIID_Items.CreateUserIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCreateDtTmNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.CreateDtTmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCreateDtTmNull()
            Me(Me.tableFIID_Items.CreateDtTmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifyUserIdNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.ModifyUserIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifyUserIdNull()
            Me(Me.tableFIID_Items.ModifyUserIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsModifyDtTmNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.ModifyDtTmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetModifyDtTmNull()
            Me(Me.tableFIID_Items.ModifyDtTmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHouseholdChangeEbtIdNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.HouseholdChangeEbtIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHouseholdChangeEbtIdNull()
            Me(Me.tableFIID_Items.HouseholdChangeEbtIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodInstrumentSetIdNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.FoodInstrumentSetIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodInstrumentSetIdNull()
            Me(Me.tableFIID_Items.FoodInstrumentSetIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEbtIssuanceNbrNull() As Boolean
            Return Me.IsNull(Me.tableFIID_Items.EbtIssuanceNbrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEbtIssuanceNbrNull()
            Me(Me.tableFIID_Items.EbtIssuanceNbrColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class CurrentVoidRow
        Inherits Global.System.Data.DataRow
        
        Private tableCurrentVoid As CurrentVoidDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCurrentVoid = CType(Me.Table,CurrentVoidDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PK_VoidCategory() As String
            Get
                Try 
                    Return CType(Me(Me.tableCurrentVoid.PK_VoidCategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PK_VoidCategory' in table 'CurrentVoid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCurrentVoid.PK_VoidCategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PK_VoidSubCategory() As String
            Get
                Try 
                    Return CType(Me(Me.tableCurrentVoid.PK_VoidSubCategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PK_VoidSubCategory' in table 'CurrentVoid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCurrentVoid.PK_VoidSubCategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Category() As String
            Get
                Try 
                    Return CType(Me(Me.tableCurrentVoid.CategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Category' in table 'CurrentVoid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCurrentVoid.CategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubCategory() As String
            Get
                Try 
                    Return CType(Me(Me.tableCurrentVoid.SubCategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubCategory' in table 'CurrentVoid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCurrentVoid.SubCategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quantity() As String
            Get
                Try 
                    Return CType(Me(Me.tableCurrentVoid.QuantityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quantity' in table 'CurrentVoid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCurrentVoid.QuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoidUOM() As String
            Get
                Try 
                    Return CType(Me(Me.tableCurrentVoid.VoidUOMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoidUOM' in table 'CurrentVoid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCurrentVoid.VoidUOMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoidDistributionItemId() As String
            Get
                Try 
                    Return CType(Me(Me.tableCurrentVoid.VoidDistributionItemIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoidDistributionItemId' in table 'CurrentVoid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCurrentVoid.VoidDistributionItemIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodSetId() As String
            Get
                Try 
                    Return CType(Me(Me.tableCurrentVoid.FoodSetIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodSetId' in table 'CurrentVoid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCurrentVoid.FoodSetIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EbtIssuanceNbr() As String
            Get
                Try 
                    Return CType(Me(Me.tableCurrentVoid.EbtIssuanceNbrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EbtIssuanceNbr' in table 'CurrentVoid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCurrentVoid.EbtIssuanceNbrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodInstrumentId() As String
            Get
                Try 
                    Return CType(Me(Me.tableCurrentVoid.FoodInstrumentIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodInstrumentId' in table 'CurrentVoid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCurrentVoid.FoodInstrumentIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPK_VoidCategoryNull() As Boolean
            Return Me.IsNull(Me.tableCurrentVoid.PK_VoidCategoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPK_VoidCategoryNull()
            Me(Me.tableCurrentVoid.PK_VoidCategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPK_VoidSubCategoryNull() As Boolean
            Return Me.IsNull(Me.tableCurrentVoid.PK_VoidSubCategoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPK_VoidSubCategoryNull()
            Me(Me.tableCurrentVoid.PK_VoidSubCategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCategoryNull() As Boolean
            Return Me.IsNull(Me.tableCurrentVoid.CategoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCategoryNull()
            Me(Me.tableCurrentVoid.CategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubCategoryNull() As Boolean
            Return Me.IsNull(Me.tableCurrentVoid.SubCategoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubCategoryNull()
            Me(Me.tableCurrentVoid.SubCategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQuantityNull() As Boolean
            Return Me.IsNull(Me.tableCurrentVoid.QuantityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQuantityNull()
            Me(Me.tableCurrentVoid.QuantityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVoidUOMNull() As Boolean
            Return Me.IsNull(Me.tableCurrentVoid.VoidUOMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVoidUOMNull()
            Me(Me.tableCurrentVoid.VoidUOMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVoidDistributionItemIdNull() As Boolean
            Return Me.IsNull(Me.tableCurrentVoid.VoidDistributionItemIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVoidDistributionItemIdNull()
            Me(Me.tableCurrentVoid.VoidDistributionItemIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodSetIdNull() As Boolean
            Return Me.IsNull(Me.tableCurrentVoid.FoodSetIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodSetIdNull()
            Me(Me.tableCurrentVoid.FoodSetIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEbtIssuanceNbrNull() As Boolean
            Return Me.IsNull(Me.tableCurrentVoid.EbtIssuanceNbrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEbtIssuanceNbrNull()
            Me(Me.tableCurrentVoid.EbtIssuanceNbrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodInstrumentIdNull() As Boolean
            Return Me.IsNull(Me.tableCurrentVoid.FoodInstrumentIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodInstrumentIdNull()
            Me(Me.tableCurrentVoid.FoodInstrumentIdColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class FutureVoidRow
        Inherits Global.System.Data.DataRow
        
        Private tableFutureVoid As FutureVoidDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFutureVoid = CType(Me.Table,FutureVoidDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PK_VoidCategory() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureVoid.PK_VoidCategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PK_VoidCategory' in table 'FutureVoid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureVoid.PK_VoidCategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PK_VoidSubCategory() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureVoid.PK_VoidSubCategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PK_VoidSubCategory' in table 'FutureVoid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureVoid.PK_VoidSubCategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Category() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureVoid.CategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Category' in table 'FutureVoid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureVoid.CategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SubCategory() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureVoid.SubCategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SubCategory' in table 'FutureVoid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureVoid.SubCategoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quantity() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureVoid.QuantityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quantity' in table 'FutureVoid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureVoid.QuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoidUOM() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureVoid.VoidUOMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoidUOM' in table 'FutureVoid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureVoid.VoidUOMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VoidDistributionItemId() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureVoid.VoidDistributionItemIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VoidDistributionItemId' in table 'FutureVoid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureVoid.VoidDistributionItemIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodSetId() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureVoid.FoodSetIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodSetId' in table 'FutureVoid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureVoid.FoodSetIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EbtIssuanceNbr() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureVoid.EbtIssuanceNbrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EbtIssuanceNbr' in table 'FutureVoid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureVoid.EbtIssuanceNbrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FoodInstrumentId() As String
            Get
                Try 
                    Return CType(Me(Me.tableFutureVoid.FoodInstrumentIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FoodInstrumentId' in table 'FutureVoid' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFutureVoid.FoodInstrumentIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPK_VoidCategoryNull() As Boolean
            Return Me.IsNull(Me.tableFutureVoid.PK_VoidCategoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPK_VoidCategoryNull()
            Me(Me.tableFutureVoid.PK_VoidCategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPK_VoidSubCategoryNull() As Boolean
            Return Me.IsNull(Me.tableFutureVoid.PK_VoidSubCategoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPK_VoidSubCategoryNull()
            Me(Me.tableFutureVoid.PK_VoidSubCategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCategoryNull() As Boolean
            Return Me.IsNull(Me.tableFutureVoid.CategoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCategoryNull()
            Me(Me.tableFutureVoid.CategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubCategoryNull() As Boolean
            Return Me.IsNull(Me.tableFutureVoid.SubCategoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubCategoryNull()
            Me(Me.tableFutureVoid.SubCategoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQuantityNull() As Boolean
            Return Me.IsNull(Me.tableFutureVoid.QuantityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQuantityNull()
            Me(Me.tableFutureVoid.QuantityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVoidUOMNull() As Boolean
            Return Me.IsNull(Me.tableFutureVoid.VoidUOMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVoidUOMNull()
            Me(Me.tableFutureVoid.VoidUOMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVoidDistributionItemIdNull() As Boolean
            Return Me.IsNull(Me.tableFutureVoid.VoidDistributionItemIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVoidDistributionItemIdNull()
            Me(Me.tableFutureVoid.VoidDistributionItemIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFoodSetIdNull() As Boolean
            Return Me.IsNull(Me.tableFutureVoid.FoodSetIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFoodSetIdNull()
            Me(Me.tableFutureVoid.FoodSetIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEbtIssuanceNbrNull() As Boolean
            Return Me.IsNull(Me.tableFutureVoid.EbtIssuanceNbrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEbtIssuanceNbrNull()
            Me(Me.tableFutureVoid.EbtIssuanceNbrColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
