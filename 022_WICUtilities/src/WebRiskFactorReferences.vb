' Answers questions about risk-factor reference rows held in one typed table, which is filled from
' the RISKFACTORREFERENCE database table on first access and then kept in a field for the life of
' the instance. IsHighRisk and IsRiskFactorActive each look up one row by its five-part key
' through GetRiskFactorRow, and both return False when no row matches. SearchRiskFactors instead
' builds a filter expression over the same table and returns a DataView of it. No call order is
' needed, because whichever member runs first triggers the load.
Imports WIC.Utilities.dsReferenceDataTableAdapters

Partial Public Class WebRiskFactorReferences

	Public Event NeedsSaved()
       ''' <summary>
       ''' Nothing until the RiskFactorReferences property first runs, after which it holds the
       ''' loaded table.
       ''' </summary>
       Dim dtRiskFactorReferences As dsReferenceData.RISKFACTORREFERENCEDataTable

       Public Function IsHighRisk(ByVal RiskFactorId As String, ByVal WicStatus As String,
                                  ByVal AgeCatID As String, ByVal AmountBreastFeeding As String,
                                  ByVal AmountBreastFeeding2 As String) As Boolean
           Dim drRiskFactor As dsReferenceData.RISKFACTORREFERENCERow = GetRiskFactorRow(RiskFactorId, WicStatus,
                                                                                         AgeCatID, AmountBreastFeeding,
                                                                                         AmountBreastFeeding2)
           ' A missing matching row means not high-risk, not an error.
           If drRiskFactor Is Nothing Then
               Return False
           End If

           ' Lowercase or space-padded y counts as high-risk. Any other value is false.
           Return drRiskFactor.HIGHRISK.ToUpper.Trim = "Y"
       End Function

	Public Function IsRiskFactorActive(ByVal RiskFactorId As String, ByVal WicStatus As String, _
	  ByVal AgeCatID As String, ByVal AmountBreastFeeding As String, ByVal AmountBreastFeeding2 As String) As Boolean

		Dim drRiskFactor As dsReferenceData.RISKFACTORREFERENCERow = GetRiskFactorRow(RiskFactorId, WicStatus, AgeCatID, AmountBreastFeeding, AmountBreastFeeding2)

		If drRiskFactor Is Nothing Then
			Return False
		ElseIf drRiskFactor.EFFECTIVEDATE <= Date.Today AndAlso drRiskFactor.EXPIRATIONDATE >= Date.Today Then
			Return True
		Else
			Return False
		End If

	End Function

	''' <summary>
	''' The RISKFACTORREFERENCE row with exactly these five key values, or Nothing.
	''' </summary>
	Public Function GetRiskFactorRow(ByVal RiskFactorId As String, ByVal WicStatus As String, _
	  ByVal AgeCatID As String, ByVal AmountBreastFeeding As String, ByVal AmountBreastFeeding2 As String) As dsReferenceData.RISKFACTORREFERENCERow

		' Reading the property here loads the table on first use, so any lookup can be the first
		' call.
		Return RiskFactorReferences.FindByRISKFACTORIDWICSTATUSAGECATEGORYIDAMOUNTBREASTFEEDINGAmountBreastfeeding2(RiskFactorId, WicStatus, AgeCatID, AmountBreastFeeding, AmountBreastFeeding2)

	End Function

	''' <summary>
	''' The RISKFACTORREFERENCE rows that match every non-empty argument; an empty argument does
	''' not filter.
	''' </summary>
	Public Function SearchRiskFactors(ByVal RiskFactorId As String, ByVal WicStatus As String, _
	  ByVal AgeCatID As String, ByVal AmountBreastFeeding As String) As DataView

		Dim conditions As New List(Of String)
		' Single quotes are doubled so that a value such as O'Neil becomes 'O''Neil' inside the
		' filter. Only four of the five key columns can be filtered, and AmountBreastfeeding2 is
		' never used.
		If RiskFactorId <> "" Then conditions.Add("RISKFACTORID = '" & RiskFactorId.Replace("'", "''") & "'")
		If WicStatus <> "" Then conditions.Add("WICSTATUS = '" & WicStatus.Replace("'", "''") & "'")
		If AgeCatID <> "" Then conditions.Add("AGECATEGORYID = '" & AgeCatID.Replace("'", "''") & "'")
		If AmountBreastFeeding <> "" Then conditions.Add("AMOUNTBREASTFEEDING = '" & AmountBreastFeeding.Replace("'", "''") & "'")

		' With no conditions, Join returns an empty filter, so the view shows every current row of
		' the table. Rows deleted in the table are left out of the view.
		Return New DataView(RiskFactorReferences, String.Join(" AND ", conditions.ToArray()), "", DataViewRowState.CurrentRows)

	End Function

	''' <summary>
	''' The RISKFACTORREFERENCE table, read from the database once, on first use.
	''' </summary>
	Private ReadOnly Property RiskFactorReferences() As dsReferenceData.RISKFACTORREFERENCEDataTable
		Get
			If dtRiskFactorReferences Is Nothing Then
				dtRiskFactorReferences = New dsReferenceData.RISKFACTORREFERENCEDataTable
				' The empty table and the query are passed together, so filling it is left to
				' SystemManager.
				SystemManager.LoadReferenceTable(dtRiskFactorReferences, "SELECT * FROM RISKFACTORREFERENCE")
			End If
			Return dtRiskFactorReferences
		End Get
	End Property

End Class
