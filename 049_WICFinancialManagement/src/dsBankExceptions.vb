' Adds behavior to the typed bank exceptions table: a handler on its ColumnChanging event that
' checks for the REAPPLYIND column, and a helper that copies eight fields from one row to another,
' carrying null through as null.
Imports System.Data
Imports WIC.FoodInstruments.dsFoodInstruments
Imports WIC.Reporting.Reports
Imports WIC.FinancialManagement.dsFinancialManagement
Imports WIC.FinancialManagement.dsFinancialManagementTableAdapters

Partial Class dsBankExceptions
    Partial Public Class dtBankExceptionsDataTable

        Private Sub dtBankExceptionsDataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.REAPPLYINDColumn.ColumnName) Then
            End If

        End Sub
        ''' <summary>
        ''' Copies PaidDate, SerialNo, REAPPLYIND, Active, QuarantineDate, ExceptionReason,
        ''' STAMPNUMBER and PROGRAMCODE from RFrom onto RTo; any other column on RTo keeps its
        ''' current value.
        ''' </summary>
        Public Sub CopyValues(ByVal RFrom As dtBankExceptionsRow, ByVal RTo As dtBankExceptionsRow)
            ' Each field checks its null flag before reading, because reading a null column
            ' through a typed property throws; for example, a null PaidDate on RFrom makes RTo's
            ' PaidDate null instead of raising.
            If RFrom.IsPaidDateNull Then
                RTo.SetPaidDateNull()
            Else
                RTo.PaidDate = RFrom.PaidDate
            End If
            If RFrom.IsSerialNoNull Then
                RTo.SetSerialNoNull()
            Else
                RTo.SerialNo = RFrom.SerialNo
            End If
            If RFrom.IsREAPPLYINDNull Then
                RTo.SetREAPPLYINDNull()
            Else
                RTo.REAPPLYIND = RFrom.REAPPLYIND
            End If
            If RFrom.IsActiveNull Then
                RTo.SetActiveNull()
            Else
                RTo.Active = RFrom.Active
            End If
            If RFrom.IsQuarantineDateNull Then
                RTo.SetQuarantineDateNull()
            Else
                RTo.QuarantineDate = RFrom.QuarantineDate
            End If
            If RFrom.IsExceptionReasonNull Then
                RTo.SetExceptionReasonNull()
            Else
                RTo.ExceptionReason = RFrom.ExceptionReason
            End If
            If RFrom.IsSTAMPNUMBERNull Then
                RTo.SetSTAMPNUMBERNull()
            Else
                RTo.STAMPNUMBER = RFrom.STAMPNUMBER
            End If
            If RFrom.IsPROGRAMCODENull Then
                RTo.SetPROGRAMCODENull()
            Else
                RTo.PROGRAMCODE = RFrom.PROGRAMCODE
            End If
            

        End Sub

     
    End Class

End Class
