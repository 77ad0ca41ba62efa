Option Strict Off
Option Explicit On

Partial Public Class dsFruitsVegetablesCheckRedemptionAnalysis
    Inherits Global.System.Data.DataSet
    
    Partial Public Class FruitsVegetablesCheckRedemptionAnalysisVendorRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UAmt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.UAmtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UAmt' in table 'FruitsVegetablesCheckRedemptionAnalysisV"& _ 
                            "endor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.UAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OCnt() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.OCntColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OCnt' in table 'FruitsVegetablesCheckRedemptionAnalysisV"& _ 
                            "endor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.OCntColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ODiff() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.ODiffColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ODiff' in table 'FruitsVegetablesCheckRedemptionAnalysisV"& _ 
                            "endor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.ODiffColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OAmt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.OAmtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OAmt' in table 'FruitsVegetablesCheckRedemptionAnalysisV"& _ 
                            "endor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.OAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FCnt() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.FCntColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FCnt' in table 'FruitsVegetablesCheckRedemptionAnalysisV"& _ 
                            "endor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.FCntColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAmt() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.FAmtColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAmt' in table 'FruitsVegetablesCheckRedemptionAnalysisV"& _ 
                            "endor' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.FAmtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOUNTYCDNull() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.COUNTYCDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOUNTYCDNull() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.COUNTYCDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNAMENull() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNAMENull() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVENDORIDNull() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.VENDORIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVENDORIDNull() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.VENDORIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTAMPNUMBERNull() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.STAMPNUMBERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTAMPNUMBERNull() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.STAMPNUMBERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTRADENAMENull() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.TRADENAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTRADENAMENull() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.TRADENAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPHYSICALADDRESS1Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.PHYSICALADDRESS1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPHYSICALADDRESS1Null() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.PHYSICALADDRESS1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPHYSICALCITYNull() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.PHYSICALCITYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPHYSICALCITYNull() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.PHYSICALCITYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPHYSICALSTATECDNull() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.PHYSICALSTATECDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPHYSICALSTATECDNull() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.PHYSICALSTATECDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPHYSICALZIPCODENull() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.PHYSICALZIPCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPHYSICALZIPCODENull() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.PHYSICALZIPCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOBLIGATIONAMTNull() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.OBLIGATIONAMTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOBLIGATIONAMTNull() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.OBLIGATIONAMTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUCntNull() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.UCntColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUCntNull() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.UCntColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUDiffNull() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.UDiffColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUDiffNull() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.UDiffColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUAmtNull() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.UAmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUAmtNull() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.UAmtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOCntNull() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.OCntColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOCntNull() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.OCntColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsODiffNull() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.ODiffColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetODiffNull() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.ODiffColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOAmtNull() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.OAmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOAmtNull() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.OAmtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFCntNull() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.FCntColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFCntNull() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.FCntColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAmtNull() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.FAmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAmtNull() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendor.FAmtColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class FruitsVegetablesCheckRedemptionAnalysisVendorCountyRow
        Inherits Global.System.Data.DataRow
        
        Private tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty As FruitsVegetablesCheckRedemptionAnalysisVendorCountyDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty = CType(Me.Table,FruitsVegetablesCheckRedemptionAnalysisVendorCountyDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COUNTYCD1() As String
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.COUNTYCD1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COUNTYCD1' in table 'FruitsVegetablesCheckRedemptionAnaly"& _ 
                            "sisVendorCounty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.COUNTYCD1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OBLIGATIONAMT1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.OBLIGATIONAMT1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OBLIGATIONAMT1' in table 'FruitsVegetablesCheckRedemption"& _ 
                            "AnalysisVendorCounty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.OBLIGATIONAMT1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UCnt1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.UCnt1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UCnt1' in table 'FruitsVegetablesCheckRedemptionAnalysisV"& _ 
                            "endorCounty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.UCnt1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UDiff1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.UDiff1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UDiff1' in table 'FruitsVegetablesCheckRedemptionAnalysi"& _ 
                            "sVendorCounty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.UDiff1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UAmt1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.UAmt1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UAmt1' in table 'FruitsVegetablesCheckRedemptionAnalysis"& _ 
                            "VendorCounty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.UAmt1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OCnt1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.OCnt1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OCnt1' in table 'FruitsVegetablesCheckRedemptionAnalysisV"& _ 
                            "endorCounty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.OCnt1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ODiff1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.ODiff1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ODiff1' in table 'FruitsVegetablesCheckRedemptionAnalysi"& _ 
                            "sVendorCounty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.ODiff1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OAmt1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.OAmt1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OAmt1' in table 'FruitsVegetablesCheckRedemptionAnalysis"& _ 
                            "VendorCounty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.OAmt1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FCnt1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.FCnt1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FCnt1' in table 'FruitsVegetablesCheckRedemptionAnalysisV"& _ 
                            "endorCounty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.FCnt1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FAmt1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.FAmt1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FAmt1' in table 'FruitsVegetablesCheckRedemptionAnalysis"& _ 
                            "VendorCounty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.FAmt1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STAMPNUMBERCNT3() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.STAMPNUMBERCNT3Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STAMPNUMBERCNT3' in table 'FruitsVegetablesCheckRedemption"& _ 
                            "AnalysisVendorCounty' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.STAMPNUMBERCNT3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOUNTYCD1Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.COUNTYCD1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOUNTYCD1Null() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.COUNTYCD1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOBLIGATIONAMT1Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.OBLIGATIONAMT1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOBLIGATIONAMT1Null() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.OBLIGATIONAMT1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUCnt1Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.UCnt1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUCnt1Null() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.UCnt1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUDiff1Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.UDiff1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUDiff1Null() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.UDiff1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUAmt1Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.UAmt1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUAmt1Null() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.UAmt1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOCnt1Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.OCnt1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOCnt1Null() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.OCnt1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsODiff1Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.ODiff1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetODiff1Null() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.ODiff1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOAmt1Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.OAmt1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOAmt1Null() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.OAmt1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFCnt1Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.FCnt1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFCnt1Null() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.FCnt1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFAmt1Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.FAmt1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFAmt1Null() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.FAmt1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTAMPNUMBERCNT3Null() As Boolean
            Return Me.IsNull(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.STAMPNUMBERCNT3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTAMPNUMBERCNT3Null() 
            Me(Me.tableFruitsVegetablesCheckRedemptionAnalysisVendorCounty.STAMPNUMBERCNT3Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
End Class
