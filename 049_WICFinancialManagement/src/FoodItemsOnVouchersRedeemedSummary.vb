' Wraps a typed dataset for the summary report of food items on redeemed vouchers and supplies
' what an export needs alongside it: four column header labels and four matching Excel column
' formats. The header array and ColumnFormats are built in the same order, so entry n of each
' describes sheet column n, A through D.
Imports WIC.Common.BusinessManagerBase
Imports WIC.Reporting.FinancialManagement.Reports
Public Class FoodItemsOnVouchersRedeemedSummary
    Inherits WIC.Common.BusinessManagerBase

#Region "Variable Declaration"
    Private mDS As dsFoodItemsOnVouchersRedeemSummary

#End Region

#Region "Properties"
    ''' <summary>
    ''' Each entry is a column range and a number format joined by a comma; the three count columns
    ''' use # and column D uses @ so descriptions stay text.
    ''' </summary>
    Public ReadOnly Property ColumnFormats() As String()
        Get
            Dim paramterList As New List(Of String)

            paramterList.Add("A:A,#")
            paramterList.Add("B:B,#")
            paramterList.Add("C:C,#")
            paramterList.Add("D:D,@")
            Return paramterList.ToArray

        End Get

    End Property

    Public Property Dataset() As dsFoodItemsOnVouchersRedeemSummary
        Get
            Return mDS
        End Get
        Set(ByVal value As dsFoodItemsOnVouchersRedeemSummary)
            mDS = value
        End Set
    End Property

#End Region

#Region "Methods"

    Public Sub New(ByVal FoodItemsOnVouchersRedeemedSummaryDateset As dsFoodItemsOnVouchersRedeemSummary)
        MyBase.New()

        ' The dataset is kept by reference and may be replaced later through Dataset.
        mDS = FoodItemsOnVouchersRedeemedSummaryDateset

    End Sub

    Public Function FoodItemsOnVouchersRedeemedSummaryReportHeader() As String()
        Dim paramterList As New List(Of String)
        Try
            paramterList.Add("Number of Checks")
            paramterList.Add("Sum of Food Items")
            paramterList.Add("Food Item ID")
            paramterList.Add("Food Item Description")

            Return paramterList.ToArray

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Goes one month forward, builds the 1st of that month as a date, then steps back
    ''' a day. A day in November gives November 30. The date is built from its parts, so the
    ''' current culture does not affect it.
    ''' </summary>
    Public Function GetLastDayofMonth(ByVal EndMonthStartingDate As Date) As Date
        Dim StartMonth As Integer
        Dim StartYear As Integer

        StartMonth = DatePart(DateInterval.Month, DateAdd(DateInterval.Month, 1, EndMonthStartingDate))
        ' Month and year both come from the same shifted date, so a December input gives January
        ' of the next year, and stepping back a day yields December 31.
        StartYear = DatePart(DateInterval.Year, DateAdd(DateInterval.Month, 1, EndMonthStartingDate))

        Return (DateAdd(DateInterval.Day, -1, New Date(StartYear, StartMonth, 1)))

    End Function
#End Region

End Class
