Option Strict Off
Option Explicit On

Partial Public Class dsClinicActivity
    Inherits Global.System.Data.DataSet
    
    Partial Public Class StateClinicActivityRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NOct() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.NOctColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NOct' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.NOctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NNov() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.NNovColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NNov' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.NNovColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NDec() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.NDecColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NDec' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.NDecColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NJan() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.NJanColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NJan' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.NJanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NFeb() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.NFebColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NFeb' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.NFebColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NMar() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.NMarColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NMar' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.NMarColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NApr() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.NAprColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NApr' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.NAprColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NMay() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.NMayColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NMay' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.NMayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NJun() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.NJunColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NJun' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.NJunColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NJul() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.NJulColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NJul' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.NJulColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NAug() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.NAugColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NAug' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.NAugColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NSep() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.NSepColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NSep' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.NSepColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SOct() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.SOctColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SOct' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.SOctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SNov() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.SNovColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SNov' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.SNovColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SDec() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.SDecColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDec' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.SDecColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SJan() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.SJanColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SJan' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.SJanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SFeb() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.SFebColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SFeb' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.SFebColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SMar() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.SMarColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SMar' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.SMarColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SApr() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.SAprColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SApr' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.SAprColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SMay() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.SMayColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SMay' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.SMayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SJun() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.SJunColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SJun' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.SJunColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SJul() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.SJulColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SJul' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.SJulColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SAug() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.SAugColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SAug' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.SAugColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SSep() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.SSepColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SSep' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.SSepColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EOct() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.EOctColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EOct' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.EOctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ENov() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.ENovColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ENov' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.ENovColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EDec() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.EDecColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EDec' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.EDecColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EJan() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.EJanColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EJan' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.EJanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EFeb() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.EFebColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EFeb' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.EFebColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EMar() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.EMarColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EMar' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.EMarColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EApr() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.EAprColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EApr' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.EAprColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EMay() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.EMayColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EMay' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.EMayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EJun() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.EJunColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EJun' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.EJunColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EJul() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.EJulColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EJul' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.EJulColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EAug() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.EAugColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EAug' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.EAugColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ESep() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.ESepColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ESep' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.ESepColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TOct() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.TOctColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOct' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.TOctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TNov() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.TNovColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TNov' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.TNovColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TDec() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.TDecColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TDec' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.TDecColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TJan() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.TJanColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TJan' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.TJanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TFeb() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.TFebColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TFeb' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.TFebColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TMar() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.TMarColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TMar' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.TMarColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TApr() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.TAprColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TApr' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.TAprColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TMay() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.TMayColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TMay' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.TMayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TJun() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.TJunColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TJun' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.TJunColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TJul() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableStateClinicActivity.TJulColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TJul' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableStateClinicActivity.TJulColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
