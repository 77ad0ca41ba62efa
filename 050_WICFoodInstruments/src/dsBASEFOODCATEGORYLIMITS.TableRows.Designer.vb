Option Strict Off
Option Explicit On

Partial Public Class dsBASEFOODCATEGORYLIMITS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BASEFOODCATEGORYLIMITSRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.CREATEUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEUSERID' in table 'BASEFOODCATEGORYLIMITS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.CREATEUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.CREATEDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEDTTM' in table 'BASEFOODCATEGORYLIMITS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.CREATEDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.MODIFYUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYUSERID' in table 'BASEFOODCATEGORYLIMITS' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.MODIFYUSERIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODIFYDTTM() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.MODIFYDTTMColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYDTTM' in table 'BASEFOODCATEGORYLIMITS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.MODIFYDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C2Key() As String
            Get
                Try 
                    Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.C2KeyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C2Key' in table 'BASEFOODCATEGORYLIMITS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.C2KeyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsActive() As Boolean
            Get
                Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.IsActiveColumn),Boolean)
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.IsActiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInitialQtyNull() As Boolean
            Return Me.IsNull(Me.tableBASEFOODCATEGORYLIMITS.InitialQtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInitialQtyNull()
            Me(Me.tableBASEFOODCATEGORYLIMITS.InitialQtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMinQtyNull() As Boolean
            Return Me.IsNull(Me.tableBASEFOODCATEGORYLIMITS.MinQtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMinQtyNull()
            Me(Me.tableBASEFOODCATEGORYLIMITS.MinQtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMaxQtyNull() As Boolean
            Return Me.IsNull(Me.tableBASEFOODCATEGORYLIMITS.MaxQtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMaxQtyNull()
            Me(Me.tableBASEFOODCATEGORYLIMITS.MaxQtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMaxRXNull() As Boolean
            Return Me.IsNull(Me.tableBASEFOODCATEGORYLIMITS.MaxRXColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMaxRXNull()
            Me(Me.tableBASEFOODCATEGORYLIMITS.MaxRXColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMaxFPIIINull() As Boolean
            Return Me.IsNull(Me.tableBASEFOODCATEGORYLIMITS.MaxFPIIIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMaxFPIIINull()
            Me(Me.tableBASEFOODCATEGORYLIMITS.MaxFPIIIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMaxQtyOnCheckNull() As Boolean
            Return Me.IsNull(Me.tableBASEFOODCATEGORYLIMITS.MaxQtyOnCheckColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMaxQtyOnCheckNull()
            Me(Me.tableBASEFOODCATEGORYLIMITS.MaxQtyOnCheckColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIncrementQtyNull() As Boolean
            Return Me.IsNull(Me.tableBASEFOODCATEGORYLIMITS.IncrementQtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIncrementQtyNull()
            Me(Me.tableBASEFOODCATEGORYLIMITS.IncrementQtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRetailPkgQtyNull() As Boolean
            Return Me.IsNull(Me.tableBASEFOODCATEGORYLIMITS.RetailPkgQtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRetailPkgQtyNull()
            Me(Me.tableBASEFOODCATEGORYLIMITS.RetailPkgQtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDistributionNull() As Boolean
            Return Me.IsNull(Me.tableBASEFOODCATEGORYLIMITS.DistributionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDistributionNull()
            Me(Me.tableBASEFOODCATEGORYLIMITS.DistributionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEUSERIDNull() As Boolean
            Return Me.IsNull(Me.tableBASEFOODCATEGORYLIMITS.CREATEUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEUSERIDNull()
            Me(Me.tableBASEFOODCATEGORYLIMITS.CREATEUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCREATEDTTMNull() As Boolean
            Return Me.IsNull(Me.tableBASEFOODCATEGORYLIMITS.CREATEDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCREATEDTTMNull()
            Me(Me.tableBASEFOODCATEGORYLIMITS.CREATEDTTMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYUSERIDNull() As Boolean
            Return Me.IsNull(Me.tableBASEFOODCATEGORYLIMITS.MODIFYUSERIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYUSERIDNull()
            Me(Me.tableBASEFOODCATEGORYLIMITS.MODIFYUSERIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODIFYDTTMNull() As Boolean
            Return Me.IsNull(Me.tableBASEFOODCATEGORYLIMITS.MODIFYDTTMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODIFYDTTMNull()
            Me(Me.tableBASEFOODCATEGORYLIMITS.MODIFYDTTMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsC2KeyNull() As Boolean
            Return Me.IsNull(Me.tableBASEFOODCATEGORYLIMITS.C2KeyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetC2KeyNull()
            Me(Me.tableBASEFOODCATEGORYLIMITS.C2KeyColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DistributionsRow
        Inherits Global.System.Data.DataRow
        
        Private tableDistributions As DistributionsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDistributions = CType(Me.Table,DistributionsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As String
            Get
                Return CType(Me(Me.tableDistributions.IDColumn),String)
            End Get
            Set
                Me(Me.tableDistributions.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableDistributions.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'Distributions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDistributions.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableDistributions.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableDistributions.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AgeCategoriesRow
        Inherits Global.System.Data.DataRow
        
        Private tableAgeCategories As AgeCategoriesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAgeCategories = CType(Me.Table,AgeCategoriesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As String
            Get
                Return CType(Me(Me.tableAgeCategories.IDColumn),String)
            End Get
            Set
                Me(Me.tableAgeCategories.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableAgeCategories.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'AgeCategories' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAgeCategories.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsActive() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableAgeCategories.IsActiveColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsActive' in table 'AgeCategories' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAgeCategories.IsActiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableAgeCategories.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableAgeCategories.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsActiveNull() As Boolean
            Return Me.IsNull(Me.tableAgeCategories.IsActiveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsActiveNull()
            Me(Me.tableAgeCategories.IsActiveColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class WicStatusesRow
        Inherits Global.System.Data.DataRow
        
        Private tableWicStatuses As WicStatusesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableWicStatuses = CType(Me.Table,WicStatusesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As String
            Get
                Return CType(Me(Me.tableWicStatuses.IDColumn),String)
            End Get
            Set
                Me(Me.tableWicStatuses.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableWicStatuses.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'WicStatuses' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWicStatuses.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableWicStatuses.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableWicStatuses.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FoodCategoriesRow
        Inherits Global.System.Data.DataRow
        
        Private tableFoodCategories As FoodCategoriesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFoodCategories = CType(Me.Table,FoodCategoriesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As String
            Get
                Return CType(Me(Me.tableFoodCategories.IDColumn),String)
            End Get
            Set
                Me(Me.tableFoodCategories.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableFoodCategories.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'FoodCategories' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodCategories.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableFoodCategories.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableFoodCategories.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BreastFeedingAmountsRow
        Inherits Global.System.Data.DataRow
        
        Private tableBreastFeedingAmounts As BreastFeedingAmountsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBreastFeedingAmounts = CType(Me.Table,BreastFeedingAmountsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As String
            Get
                Return CType(Me(Me.tableBreastFeedingAmounts.IDColumn),String)
            End Get
            Set
                Me(Me.tableBreastFeedingAmounts.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableBreastFeedingAmounts.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'BreastFeedingAmounts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBreastFeedingAmounts.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableBreastFeedingAmounts.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableBreastFeedingAmounts.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class MultiplesRow
        Inherits Global.System.Data.DataRow
        
        Private tableMultiples As MultiplesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableMultiples = CType(Me.Table,MultiplesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As String
            Get
                Return CType(Me(Me.tableMultiples.IDColumn),String)
            End Get
            Set
                Me(Me.tableMultiples.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableMultiples.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'Multiples' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableMultiples.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableMultiples.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tableMultiples.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class FoodItemLimitsRow
        Inherits Global.System.Data.DataRow
        
        Private tableFoodItemLimits As FoodItemLimitsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFoodItemLimits = CType(Me.Table,FoodItemLimitsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WICSTATUS() As String
            Get
                Return CType(Me(Me.tableFoodItemLimits.WICSTATUSColumn),String)
            End Get
            Set
                Me(Me.tableFoodItemLimits.WICSTATUSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AGECATEGORYID() As String
            Get
                Return CType(Me(Me.tableFoodItemLimits.AGECATEGORYIDColumn),String)
            End Get
            Set
                Me(Me.tableFoodItemLimits.AGECATEGORYIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BASEFOODCATEGORYID() As String
            Get
                Return CType(Me(Me.tableFoodItemLimits.BASEFOODCATEGORYIDColumn),String)
            End Get
            Set
                Me(Me.tableFoodItemLimits.BASEFOODCATEGORYIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BREASTFEEDINGAMOUNT() As String
            Get
                Return CType(Me(Me.tableFoodItemLimits.BREASTFEEDINGAMOUNTColumn),String)
            End Get
            Set
                Me(Me.tableFoodItemLimits.BREASTFEEDINGAMOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Multiples() As String
            Get
                Return CType(Me(Me.tableFoodItemLimits.MultiplesColumn),String)
            End Get
            Set
                Me(Me.tableFoodItemLimits.MultiplesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MinQty() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFoodItemLimits.MinQtyColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MinQty' in table 'FoodItemLimits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodItemLimits.MinQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaxQty() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFoodItemLimits.MaxQtyColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MaxQty' in table 'FoodItemLimits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodItemLimits.MaxQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaxRX() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFoodItemLimits.MaxRXColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MaxRX' in table 'FoodItemLimits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodItemLimits.MaxRXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaxFPIII() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFoodItemLimits.MaxFPIIIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MaxFPIII' in table 'FoodItemLimits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodItemLimits.MaxFPIIIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaxQtyOnCheck() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFoodItemLimits.MaxQtyOnCheckColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MaxQtyOnCheck' in table 'FoodItemLimits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodItemLimits.MaxQtyOnCheckColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property C2Key() As String
            Get
                Try 
                    Return CType(Me(Me.tableFoodItemLimits.C2KeyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'C2Key' in table 'FoodItemLimits' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFoodItemLimits.C2KeyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMinQtyNull() As Boolean
            Return Me.IsNull(Me.tableFoodItemLimits.MinQtyColumn)
        End Function
        
    End Class
    
End Class
