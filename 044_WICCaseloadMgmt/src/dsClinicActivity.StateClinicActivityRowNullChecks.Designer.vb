Option Strict Off
Option Explicit On

Partial Public Class dsClinicActivity
    Inherits Global.System.Data.DataSet
    
    Partial Public Class StateClinicActivityRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNOctNull()
            Me(Me.tableStateClinicActivity.NOctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNNovNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.NNovColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNNovNull()
            Me(Me.tableStateClinicActivity.NNovColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNDecNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.NDecColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNDecNull()
            Me(Me.tableStateClinicActivity.NDecColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNJanNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.NJanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNJanNull()
            Me(Me.tableStateClinicActivity.NJanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNFebNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.NFebColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNFebNull()
            Me(Me.tableStateClinicActivity.NFebColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNMarNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.NMarColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNMarNull()
            Me(Me.tableStateClinicActivity.NMarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNAprNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.NAprColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNAprNull()
            Me(Me.tableStateClinicActivity.NAprColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNMayNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.NMayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNMayNull()
            Me(Me.tableStateClinicActivity.NMayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNJunNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.NJunColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNJunNull()
            Me(Me.tableStateClinicActivity.NJunColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNJulNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.NJulColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNJulNull()
            Me(Me.tableStateClinicActivity.NJulColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNAugNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.NAugColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNAugNull()
            Me(Me.tableStateClinicActivity.NAugColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNSepNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.NSepColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNSepNull()
            Me(Me.tableStateClinicActivity.NSepColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSOctNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.SOctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSOctNull()
            Me(Me.tableStateClinicActivity.SOctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSNovNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.SNovColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSNovNull()
            Me(Me.tableStateClinicActivity.SNovColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSDecNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.SDecColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSDecNull()
            Me(Me.tableStateClinicActivity.SDecColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSJanNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.SJanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSJanNull()
            Me(Me.tableStateClinicActivity.SJanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSFebNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.SFebColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSFebNull()
            Me(Me.tableStateClinicActivity.SFebColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSMarNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.SMarColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSMarNull()
            Me(Me.tableStateClinicActivity.SMarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSAprNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.SAprColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSAprNull()
            Me(Me.tableStateClinicActivity.SAprColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSMayNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.SMayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSMayNull()
            Me(Me.tableStateClinicActivity.SMayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSJunNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.SJunColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSJunNull()
            Me(Me.tableStateClinicActivity.SJunColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSJulNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.SJulColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSJulNull()
            Me(Me.tableStateClinicActivity.SJulColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSAugNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.SAugColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSAugNull()
            Me(Me.tableStateClinicActivity.SAugColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSSepNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.SSepColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSSepNull()
            Me(Me.tableStateClinicActivity.SSepColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEOctNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.EOctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEOctNull()
            Me(Me.tableStateClinicActivity.EOctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsENovNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.ENovColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetENovNull()
            Me(Me.tableStateClinicActivity.ENovColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEDecNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.EDecColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEDecNull()
            Me(Me.tableStateClinicActivity.EDecColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEJanNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.EJanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEJanNull()
            Me(Me.tableStateClinicActivity.EJanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEFebNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.EFebColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEFebNull()
            Me(Me.tableStateClinicActivity.EFebColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEMarNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.EMarColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEMarNull()
            Me(Me.tableStateClinicActivity.EMarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEAprNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.EAprColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEAprNull()
            Me(Me.tableStateClinicActivity.EAprColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEMayNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.EMayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEMayNull()
            Me(Me.tableStateClinicActivity.EMayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEJunNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.EJunColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEJunNull()
            Me(Me.tableStateClinicActivity.EJunColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEJulNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.EJulColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEJulNull()
            Me(Me.tableStateClinicActivity.EJulColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEAugNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.EAugColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEAugNull()
            Me(Me.tableStateClinicActivity.EAugColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsESepNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.ESepColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetESepNull()
            Me(Me.tableStateClinicActivity.ESepColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOctNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TOctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOctNull()
            Me(Me.tableStateClinicActivity.TOctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTNovNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TNovColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTNovNull()
            Me(Me.tableStateClinicActivity.TNovColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTDecNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TDecColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTDecNull()
            Me(Me.tableStateClinicActivity.TDecColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTJanNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TJanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTJanNull()
            Me(Me.tableStateClinicActivity.TJanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTFebNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TFebColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTFebNull()
            Me(Me.tableStateClinicActivity.TFebColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTMarNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TMarColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTMarNull()
            Me(Me.tableStateClinicActivity.TMarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTAprNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TAprColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTAprNull()
            Me(Me.tableStateClinicActivity.TAprColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTMayNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TMayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTMayNull()
            Me(Me.tableStateClinicActivity.TMayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTJunNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TJunColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTJunNull()
            Me(Me.tableStateClinicActivity.TJunColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTJulNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TJulColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTJulNull()
            Me(Me.tableStateClinicActivity.TJulColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTAugNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TAugColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTAugNull()
            Me(Me.tableStateClinicActivity.TAugColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTSepNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TSepColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTSepNull()
            Me(Me.tableStateClinicActivity.TSepColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTIOctNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TIOctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTIOctNull()
            Me(Me.tableStateClinicActivity.TIOctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTINovNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TINovColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTINovNull()
            Me(Me.tableStateClinicActivity.TINovColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTIDecNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TIDecColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTIDecNull()
            Me(Me.tableStateClinicActivity.TIDecColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTIJanNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TIJanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTIJanNull()
            Me(Me.tableStateClinicActivity.TIJanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTIFebNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TIFebColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTIFebNull()
            Me(Me.tableStateClinicActivity.TIFebColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTIMarNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TIMarColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTIMarNull()
            Me(Me.tableStateClinicActivity.TIMarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTIAprNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TIAprColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTIAprNull()
            Me(Me.tableStateClinicActivity.TIAprColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTIMayNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TIMayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTIMayNull()
            Me(Me.tableStateClinicActivity.TIMayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTIJunNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TIJunColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTIJunNull()
            Me(Me.tableStateClinicActivity.TIJunColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTIJUlNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TIJUlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTIJUlNull()
            Me(Me.tableStateClinicActivity.TIJUlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTIAugNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TIAugColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTIAugNull()
            Me(Me.tableStateClinicActivity.TIAugColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTISepNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TISepColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTISepNull()
            Me(Me.tableStateClinicActivity.TISepColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOOctNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TOOctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOOctNull()
            Me(Me.tableStateClinicActivity.TOOctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTONovNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TONovColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTONovNull()
            Me(Me.tableStateClinicActivity.TONovColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTODecNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TODecColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTODecNull()
            Me(Me.tableStateClinicActivity.TODecColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOJanNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TOJanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOJanNull()
            Me(Me.tableStateClinicActivity.TOJanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOFebNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TOFebColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOFebNull()
            Me(Me.tableStateClinicActivity.TOFebColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOMarNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TOMarColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOMarNull()
            Me(Me.tableStateClinicActivity.TOMarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOAprNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TOAprColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOAprNull()
            Me(Me.tableStateClinicActivity.TOAprColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOMayNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TOMayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOMayNull()
            Me(Me.tableStateClinicActivity.TOMayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOJunNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TOJunColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOJunNull()
            Me(Me.tableStateClinicActivity.TOJunColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOJulNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TOJulColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOJulNull()
            Me(Me.tableStateClinicActivity.TOJulColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOAugNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TOAugColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOAugNull()
            Me(Me.tableStateClinicActivity.TOAugColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOSepNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.TOSepColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOSepNull()
            Me(Me.tableStateClinicActivity.TOSepColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAOctNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.AOctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAOctNull()
            Me(Me.tableStateClinicActivity.AOctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsANovNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.ANovColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetANovNull()
            Me(Me.tableStateClinicActivity.ANovColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsADecNull() As Boolean
            Return Me.IsNull(Me.tableStateClinicActivity.ADecColumn)
        End Function
        
    End Class
    
End Class
