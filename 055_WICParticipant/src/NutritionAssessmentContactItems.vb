' Typed collection of NutritionAssessmentContactItem objects, shadowing the base indexer.
Imports System
Imports DRALENIA.BPDS

<Serializable()> _
Public Class NutritionAssessmentContactItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Indexers"
    ''' <summary>
    ''' Reads cast the base element with CType, which throws InvalidCastException if the element is
    ''' not a NutritionAssessmentContactItem.
    ''' </summary>
    Default Public Overridable Shadows Property Item(ByVal index As Integer) As NutritionAssessmentContactItem
        Get
            Item = CType(MyBase.Item(index), NutritionAssessmentContactItem)
        End Get
        Set(ByVal Value As NutritionAssessmentContactItem)
            MyBase.Item(index) = Value
        End Set
    End Property
#End Region

End Class
