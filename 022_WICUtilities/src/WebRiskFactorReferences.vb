Imports WIC.Utilities.dsReferenceDataTableAdapters

Partial Public Class WebRiskFactorReferences

	Public Event NeedsSaved()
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


End Class
