' Typed collection of NutritionAssessmentContactItemRiskFactor objects over
' BusinessObjectCollection.
Imports System
Imports DRALENIA.BPDS

<Serializable()> _
Public Class NutritionAssessmentContactItemRiskFactors
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Indexers"
    ''' <summary>
    ''' The getter casts with CType, so an element of another type throws InvalidCastException. The
    ''' setter passes its value, including Nothing, straight to the base.
    ''' </summary>
    Default Public Overridable Shadows Property Item(ByVal index As Integer) As NutritionAssessmentContactItemRiskFactor
        Get
            Item = CType(MyBase.Item(index), NutritionAssessmentContactItemRiskFactor)
        End Get
        Set(ByVal Value As NutritionAssessmentContactItemRiskFactor)
            MyBase.Item(index) = Value
        End Set
    End Property
#End Region

End Class
