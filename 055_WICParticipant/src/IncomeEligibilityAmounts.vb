''' <summary>
''' Typed collection of IncomeEligibilityAmount rows. GetIncomeEligibilityAmount scans in collection
''' order and returns the first row whose HouseholdSize matches, or Nothing when none does.
''' FiscalYear is not checked, so when rows for several years share a household size, whichever
''' comes first wins.
''' </summary>
Public Class IncomeEligibilityAmounts
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Properties"

    Default Public Shadows Property Item(ByVal index As Integer) As IncomeEligibilityAmount
        Get
            Return CType(MyBase.Item(index), IncomeEligibilityAmount)
        End Get
        Set(ByVal Value As IncomeEligibilityAmount)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

#Region "IncomeFrequencyTypeEnum"
    Public Enum IncomeFrequencyTypeEnum
        Annual
        Monthly
        Weekly
    End Enum
#End Region

#Region "Public Functions"

    Public Function GetIncomeEligibilityAmount(ByVal householdSize As Integer) As IncomeEligibilityAmount
        For Each obj As IncomeEligibilityAmount In Me
            If obj.HouseholdSize = householdSize Then
                Return obj
            End If
        Next
        Return Nothing
    End Function

#End Region
End Class
