Imports WIC.CaseloadMgmt
Namespace Global.WIC.CaseloadMgmt
Partial Public Class dsClinicActivity
    Inherits Global.System.Data.DataSet

    Partial Public Class StateClinicActivityRow
        Inherits Global.System.Data.DataRow


        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TAug() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TAugColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TAug' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TAugColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TSep() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TSepColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TSep' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TSepColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TIOct() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TIOctColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TIOct' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TIOctColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TINov() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TINovColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TINov' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TINovColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TIDec() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TIDecColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TIDec' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TIDecColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TIJan() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TIJanColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TIJan' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TIJanColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TIFeb() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TIFebColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TIFeb' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TIFebColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TIMar() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TIMarColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TIMar' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TIMarColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TIApr() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TIAprColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TIApr' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TIAprColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TIMay() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TIMayColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TIMay' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TIMayColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TIJun() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TIJunColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TIJun' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TIJunColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TIJUl() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TIJUlColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TIJUl' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TIJUlColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TIAug() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TIAugColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TIAug' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TIAugColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TISep() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TISepColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TISep' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TISepColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TOOct() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TOOctColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOOct' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TOOctColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TONov() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TONovColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TONov' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TONovColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TODec() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TODecColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TODec' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TODecColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TOJan() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TOJanColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOJan' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TOJanColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TOFeb() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TOFebColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOFeb' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TOFebColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TOMar() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TOMarColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOMar' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TOMarColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TOApr() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TOAprColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOApr' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TOAprColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TOMay() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TOMayColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOMay' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TOMayColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TOJun() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TOJunColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOJun' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TOJunColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TOJul() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TOJulColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOJul' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TOJulColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TOAug() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TOAugColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOAug' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TOAugColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property TOSep() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.TOSepColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOSep' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.TOSepColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AOct() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.AOctColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AOct' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.AOctColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ANov() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.ANovColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ANov' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.ANovColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ADec() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.ADecColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ADec' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.ADecColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AJan() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.AJanColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AJan' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.AJanColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AFeb() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.AFebColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AFeb' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.AFebColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AMar() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.AMarColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AMar' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.AMarColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AApr() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.AAprColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AApr' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.AAprColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AMay() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.AMayColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AMay' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.AMayColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AJun() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.AJunColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AJun' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.AJunColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AJul() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.AJulColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AJul' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.AJulColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AAug() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.AAugColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AAug' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.AAugColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ASep() As Integer
            Get
                Try
                    Return CType(Me(Me.tableStateClinicActivity.ASepColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASep' in table 'StateClinicActivity' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableStateClinicActivity.ASepColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFOctNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.FOctColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFOctNull()
            Me(Me.tableStateClinicActivity.FOctColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFNovNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.FNovColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFNovNull()
            Me(Me.tableStateClinicActivity.FNovColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFDecNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.FDecColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFDecNull()
            Me(Me.tableStateClinicActivity.FDecColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFJanNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.FJanColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFJanNull()
            Me(Me.tableStateClinicActivity.FJanColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFFebNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.FFebColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFFebNull()
            Me(Me.tableStateClinicActivity.FFebColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFMarNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.FMarColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFMarNull()
            Me(Me.tableStateClinicActivity.FMarColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFAprNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.FAprColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFAprNull()
            Me(Me.tableStateClinicActivity.FAprColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFMayNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.FMayColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFMayNull()
            Me(Me.tableStateClinicActivity.FMayColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFJunNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.FJunColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFJunNull()
            Me(Me.tableStateClinicActivity.FJunColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFJulNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.FJulColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFJulNull()
            Me(Me.tableStateClinicActivity.FJulColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFAugNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.FAugColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFAugNull()
            Me(Me.tableStateClinicActivity.FAugColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFSEPNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.FSEPColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFSEPNull()
            Me(Me.tableStateClinicActivity.FSEPColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNOctNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.NOctColumn)
        End Function

    End Class

End Class
End Namespace
