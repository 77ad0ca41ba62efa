' Turns a typed risk-factor association row into a RiskFactorAssociation object, choosing which
' row version to read from the row's state. GetBOfromClass dispatches on RowState to two private
' copy routines. CopyClassDeleted reads the Original version of the main fields, and CopyClass
' reads the current values. Rows that were added or modified also get a Common.modDBHelper key
' call.
Partial Public Class dsRiskFactorAssociations
    Partial Class RiskFactorAssociationsDataTable

        Private Sub RiskFactorAssociationsDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.AGECATEGORYIDColumn.ColumnName) Then
            End If

        End Sub

        ''' <summary>
        ''' Because cls is ByRef, a new object created here replaces the caller's Nothing variable.
        ''' Unchanged or Detached rows match no Case, so cls comes back without any fields copied.
        ''' </summary>
        Public Function GetBOfromClass(ByVal R As RiskFactorAssociationsRow, Optional ByRef cls As RiskFactorAssociation = Nothing) As RiskFactorAssociation
            If cls Is Nothing Then cls = New RiskFactorAssociation()

            Select Case R.RowState
                Case DataRowState.Deleted
                    Me.CopyClassDeleted(R, cls)
                Case DataRowState.Added
                    Me.CopyClass(R, cls)
                    Common.modDBHelper.SetOriginalKeyToNothing(cls)
                Case DataRowState.Modified
                    ' This order matters. The helper runs while cls holds the original values, and
                    ' CopyClass runs last so the returned object ends with the current values.
                    Me.CopyClassDeleted(R, cls)
                    Common.modDBHelper.CopyCurrentKeyToOriginalKey(cls)
                    Me.CopyClass(R, cls)
            End Select
            Return cls
        End Function

        Private Sub CopyClassDeleted(ByVal R As RiskFactorAssociationsRow, ByRef cls As RiskFactorAssociation)
            ' A deleted row only yields the Original version. This routine also sets none of the
            ' quantity fields or Distribution.
            cls.FoodItemID = R("FoodItemID", DataRowVersion.Original)
            cls.RiskFactorID = R("riskfactorid", DataRowVersion.Original)
            cls.WICSTATUS = R("WICSTATUS", DataRowVersion.Original)
            cls.AGECATEGORYID = R("AGECATEGORYID", DataRowVersion.Original)
            cls.BREASTFEEDINGAMOUNT = R("BREASTFEEDINGAMOUNT", DataRowVersion.Original)
            cls.Multiples = R("Multiples", DataRowVersion.Original)
            cls.RiskFactorAssociationRule = R("RiskFactorAssociationRule", DataRowVersion.Original)
        End Sub

        Private Sub CopyClass(ByVal R As RiskFactorAssociationsRow, ByRef cls As RiskFactorAssociation)
            cls.FoodItemID = R.FoodItemID
            cls.RiskFactorID = R.RiskFactorID
            cls.WICSTATUS = R.WICSTATUS
            cls.AGECATEGORYID = R.AGECATEGORYID
            cls.BREASTFEEDINGAMOUNT = R.BREASTFEEDINGAMOUNT
            cls.Multiples = R.Multiples
            cls.RiskFactorAssociationRule = R.RiskFactorAssociationRule
            ' A null quantity becomes 0D. For example, a null MinQty and a stored 0 both give
            ' MinQty = 0.
            cls.InitialQty = If(R.IsInitialQtyNull(), 0D, R.InitialQty)
            cls.MinQty = If(R.IsMinQtyNull(), 0D, R.MinQty)
            cls.MaxQty = If(R.IsMaxQtyNull(), 0D, R.MaxQty)
            cls.MaxRX = If(R.IsMaxRXNull(), 0D, R.MaxRX)
            cls.MaxFPIII = If(R.IsMaxFPIIINull(), 0D, R.MaxFPIII)
            cls.MaxQtyOnCheck = If(R.IsMaxQtyOnCheckNull(), 0D, R.MaxQtyOnCheck)
            cls.IncrementQty = If(R.IsIncrementQtyNull(), 0D, R.IncrementQty)
            cls.RetailPkgQty = If(R.IsRetailPkgQtyNull(), 0D, R.RetailPkgQty)
            cls.Distribution = R.Distribution
        End Sub

    End Class

End Class
