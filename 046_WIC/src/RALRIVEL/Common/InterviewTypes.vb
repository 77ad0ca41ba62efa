' Interview type code constants, each within the 10-character InterviewType column mapped in
' InterviewMapping.
Namespace WIC.Common
Public Class InterviewTypes

	Public Const VenaNutritionAssessment As String = "VENA"
	Public Const StateNutritionAssessment As String = "SNA"
	Public Const LocalNutritionAssessment As String = "LNA"

End Class
End Namespace
