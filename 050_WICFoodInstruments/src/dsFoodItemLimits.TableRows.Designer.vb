Option Strict Off
Option Explicit On

Partial Public Class dsFoodItemLimits
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class AgeCategoriesRow
        Inherits Global.System.Data.DataRow
        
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
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'BreastFeedingAmounts' is DBNul"& _ 
                            "l.", e)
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
    Partial Public Class BASEFOODCATEGORYLIMITSRow
        Inherits Global.System.Data.DataRow
        
        Private tableBASEFOODCATEGORYLIMITS As BASEFOODCATEGORYLIMITSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBASEFOODCATEGORYLIMITS = CType(Me.Table,BASEFOODCATEGORYLIMITSDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BASEFOODCATEGORYID() As String
            Get
                Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.BASEFOODCATEGORYIDColumn),String)
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.BASEFOODCATEGORYIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WICSTATUS() As String
            Get
                Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.WICSTATUSColumn),String)
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.WICSTATUSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AGECATEGORYID() As String
            Get
                Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.AGECATEGORYIDColumn),String)
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.AGECATEGORYIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BREASTFEEDINGAMOUNT() As String
            Get
                Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.BREASTFEEDINGAMOUNTColumn),String)
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.BREASTFEEDINGAMOUNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Multiples() As String
            Get
                Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.MultiplesColumn),String)
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.MultiplesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AgeWic() As String
            Get
                Try 
                    Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.AgeWicColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AgeWic' in table 'BASEFOODCATEGORYLIMITS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.AgeWicColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InitialQty() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.InitialQtyColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InitialQty' in table 'BASEFOODCATEGORYLIMITS' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.InitialQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MinQty() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.MinQtyColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MinQty' in table 'BASEFOODCATEGORYLIMITS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.MinQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaxQty() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.MaxQtyColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MaxQty' in table 'BASEFOODCATEGORYLIMITS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.MaxQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaxRX() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.MaxRXColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MaxRX' in table 'BASEFOODCATEGORYLIMITS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.MaxRXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaxFPIII() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.MaxFPIIIColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MaxFPIII' in table 'BASEFOODCATEGORYLIMITS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.MaxFPIIIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MaxQtyOnCheck() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.MaxQtyOnCheckColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MaxQtyOnCheck' in table 'BASEFOODCATEGORYLIMITS' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.MaxQtyOnCheckColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IncrementQty() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.IncrementQtyColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IncrementQty' in table 'BASEFOODCATEGORYLIMITS' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.IncrementQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RetailPkgQty() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.RetailPkgQtyColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RetailPkgQty' in table 'BASEFOODCATEGORYLIMITS' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.RetailPkgQtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Distribution() As String
            Get
                Try 
                    Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.DistributionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Distribution' in table 'BASEFOODCATEGORYLIMITS' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.DistributionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsActive() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.IsActiveColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsActive' in table 'BASEFOODCATEGORYLIMITS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.IsActiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CREATEUSERID() As String
            Get
                Try 
                    Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.CREATEUSERIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEUSERID' in table 'BASEFOODCATEGORYLIMITS' is DBNu"& _ 
                            "ll.", e)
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
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CREATEDTTM' in table 'BASEFOODCATEGORYLIMITS' is DBNu"& _ 
                            "ll.", e)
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
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYUSERID' in table 'BASEFOODCATEGORYLIMITS' is DBNu"& _ 
                            "ll.", e)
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
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODIFYDTTM' in table 'BASEFOODCATEGORYLIMITS' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.MODIFYDTTMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CKey() As String
            Get
                Try 
                    Return CType(Me(Me.tableBASEFOODCATEGORYLIMITS.CKeyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CKey' in table 'BASEFOODCATEGORYLIMITS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBASEFOODCATEGORYLIMITS.CKeyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAgeWicNull() As Boolean
            Return Me.IsNull(Me.tableBASEFOODCATEGORYLIMITS.AgeWicColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAgeWicNull()
            Me(Me.tableBASEFOODCATEGORYLIMITS.AgeWicColumn) = Global.System.Convert.DBNull
        End Sub
        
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
        
    End Class
    
End Class
