Option Strict Off
Option Explicit On

Partial Public Class dsFruitsVegetablesCheckRedemptionAnalysis
    Inherits Global.System.Data.DataSet
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FruitsVegetablesCheckRedemptionAnalysisVendorStateRow
        Inherits Global.System.Data.DataRow
        
        Private tableFruitsVegetablesCheckRedemptionAnalysisVendorState As FruitsVegetablesCheckRedemptionAnalysisVendorStateDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState = CType(Me.Table,FruitsVegetablesCheckRedemptionAnalysisVendorStateDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OBLIGATIONAMT2 As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.OBLIGATIONAMT2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OBLIGATIONAMT2' in table 'FruitsVegetablesCheckRedemptionAnaly"& _ 
                            "sisVendorState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.OBLIGATIONAMT2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UCnt2 As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.UCnt2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UCnt2' in table 'FruitsVegetablesCheckRedemptionAnalysisVen"& _ 
                            "dorState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.UCnt2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UDiff2 As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.UDiff2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UDiff2' in table 'FruitsVegetablesCheckRedemptionAnalysisVen"& _ 
                            "dorState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.UDiff2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UAmt2 As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.UAmt2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UAmt2' in table 'FruitsVegetablesCheckRedemptionAnalysisVend"& _ 
                            "orState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.UAmt2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OCnt2 As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.OCnt2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OCnt2' in table 'FruitsVegetablesCheckRedemptionAnalysisVen"& _ 
                            "dorState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.OCnt2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ODiff2 As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.ODiff2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ODiff2' in table 'FruitsVegetablesCheckRedemptionAnalysisVen"& _ 
                            "dorState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.ODiff2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OAmt2 As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.OAmt2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OAmt2' in table 'FruitsVegetablesCheckRedemptionAnalysisVend"& _ 
                            "orState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.OAmt2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FCnt2 As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.FCnt2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FCnt2' in table 'FruitsVegetablesCheckRedemptionAnalysisVen"& _ 
                            "dorState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.FCnt2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAmt2 As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.FAmt2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAmt2' in table 'FruitsVegetablesCheckRedemptionAnalysisVend"& _ 
                            "orState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.FAmt2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property STAMPNUMBERCNT4 As Integer
            Get
                Try
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.STAMPNUMBERCNT4Column), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STAMPNUMBERCNT4' in table 'FruitsVegetablesCheckRedemptionA" &
                            "nalysisVendorState' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.STAMPNUMBERCNT4Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOBLIGATIONAMT2Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.OBLIGATIONAMT2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOBLIGATIONAMT2Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.OBLIGATIONAMT2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUCnt2Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.UCnt2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUCnt2Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.UCnt2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUDiff2Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.UDiff2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUDiff2Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.UDiff2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUAmt2Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.UAmt2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUAmt2Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.UAmt2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOCnt2Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.OCnt2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOCnt2Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.OCnt2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsODiff2Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.ODiff2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetODiff2Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.ODiff2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOAmt2Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.OAmt2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOAmt2Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.OAmt2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFCnt2Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.FCnt2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFCnt2Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.FCnt2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAmt2Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.FAmt2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAmt2Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.FAmt2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IsSTAMPNUMBERCNT4Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.STAMPNUMBERCNT4Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SetSTAMPNUMBERCNT4Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorState.STAMPNUMBERCNT4Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FruitsVegetablesCheckRedemptionAnalysisPeerGroupRow
        Inherits Global.System.Data.DataRow
        
        Private tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup As FruitsVegetablesCheckRedemptionAnalysisPeerGroupDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup = CType(Me.Table,FruitsVegetablesCheckRedemptionAnalysisPeerGroupDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PEERGROUP As String
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.PEERGROUPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PEERGROUP' in table 'FruitsVegetablesCheckRedemptionAnalysisP"& _ 
                            "eerGroup' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.PEERGROUPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STAMPNUMBERCNT As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.STAMPNUMBERCNTColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STAMPNUMBERCNT' in table 'FruitsVegetablesCheckRedemptionAnal"& _ 
                            "ysisPeerGroup' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.STAMPNUMBERCNTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UCnt3 As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.UCnt3Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UCnt3' in table 'FruitsVegetablesCheckRedemptionAnalysisPeer"& _ 
                            "Group' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.UCnt3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UDiff3 As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.UDiff3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UDiff3' in table 'FruitsVegetablesCheckRedemptionAnalysisPeer"& _ 
                            "Group' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.UDiff3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UAmt3 As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.UAmt3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UAmt3' in table 'FruitsVegetablesCheckRedemptionAnalysisPeer"& _ 
                            "Group' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.UAmt3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FCnt3 As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.FCnt3Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FCnt3' in table 'FruitsVegetablesCheckRedemptionAnalysisPeer"& _ 
                            "Group' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.FCnt3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAmt3 As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.FAmt3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAmt3' in table 'FruitsVegetablesCheckRedemptionAnalysisPeer"& _ 
                            "Group' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.FAmt3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OCnt3 As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.OCnt3Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OCnt3' in table 'FruitsVegetablesCheckRedemptionAnalysisPeer"& _ 
                            "Group' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.OCnt3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ODiff3 As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.ODiff3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ODiff3' in table 'FruitsVegetablesCheckRedemptionAnalysisPeer"& _ 
                            "Group' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.ODiff3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OAmt3 As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.OAmt3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OAmt3' in table 'FruitsVegetablesCheckRedemptionAnalysisPeer"& _ 
                            "Group' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.OAmt3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OBLIGATIONAMT3 As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.OBLIGATIONAMT3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OBLIGATIONAMT3' in table 'FruitsVegetablesCheckRedemptionAna"& _ 
                            "lysisPeerGroup' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.OBLIGATIONAMT3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPEERGROUPNull() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.PEERGROUPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPEERGROUPNull()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.PEERGROUPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTAMPNUMBERCNTNull() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.STAMPNUMBERCNTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTAMPNUMBERCNTNull()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.STAMPNUMBERCNTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUCnt3Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.UCnt3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUCnt3Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.UCnt3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUDiff3Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.UDiff3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUDiff3Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.UDiff3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUAmt3Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.UAmt3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUAmt3Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.UAmt3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFCnt3Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.FCnt3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFCnt3Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.FCnt3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAmt3Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.FAmt3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAmt3Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.FAmt3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOCnt3Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.OCnt3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOCnt3Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.OCnt3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsODiff3Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.ODiff3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetODiff3Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.ODiff3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOAmt3Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.OAmt3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOAmt3Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.OAmt3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOBLIGATIONAMT3Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.OBLIGATIONAMT3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOBLIGATIONAMT3Null()
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisPeerGroup.OBLIGATIONAMT3Column) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
