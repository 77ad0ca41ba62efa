' Supplies what the paid-detail formula purchase report needs for its columns: twelve header
' captions, a format entry for each column, and a helper that finds the last day of a month. The
' caption list and the format list are parallel arrays, so the Nth caption belongs to the Nth
' column letter, A through L. The report's typed dataset is handed in through the constructor and
' can be read or replaced through Dataset; none of the methods here reads it.
#Region "Imports Statements"

Imports WIC.Common
Imports WIC.Reporting
Imports WIC.LocalCache


#End Region

#Region "FormulaPurchasedReportPaidDetail Business Process Class"

Public Class FormulaPurchasedReportPaidDetail
    Inherits BusinessManagerBase

#Region "Private Data Member"

    Private mDS As dsFormulaPurchaseReportPaidDetail

#End Region

#Region "Public Property"

    Public Property Dataset() As dsFormulaPurchaseReportPaidDetail
        Get
            Return mDS
        End Get
        Set(ByVal Value As dsFormulaPurchaseReportPaidDetail)
            mDS = Value
        End Set
    End Property

#End Region

#Region "Consturctor"

    Public Sub New(ByVal FormulaPurchasedReportPaidDetailDateset As dsFormulaPurchaseReportPaidDetail)
        mDS = FormulaPurchasedReportPaidDetailDateset
    End Sub

#End Region

#Region "Public Method"
    ''' <summary>
    ''' Captions come back in a fixed order, and that order is the column order, so adding, removing
    ''' or moving a caption means changing FormulaPurchasedReportPaidDetailColumnFormat in the same
    ''' way.
    ''' </summary>
    Public Function FormulaPurchasedReportPaidDetailRPTHeader() As String()
        Dim resultValue As String()

        Dim listValue As New List(Of String)
        Try
            listValue.Add("Check Number")
            listValue.Add("Issuing Agency")
            listValue.Add("Issuing Clinic")
            listValue.Add("Item ID")
            listValue.Add("Item Description")
            listValue.Add("Number of Cans")
            listValue.Add("Paid Date")
            listValue.Add("First Use Date")
            listValue.Add("Paid Amount")
            listValue.Add("State WIC ID")
            listValue.Add("Household ID")
            listValue.Add("WIC Type")


            resultValue = listValue.ToArray

        Catch ex As Exception

            Throw ex
        End Try

        Return resultValue
    End Function


    ''' <summary>
    ''' Each entry is a column range, a comma, then a format code, lined up with the captions by
    ''' position: for example I:I ("Paid Amount") gets two decimals with "#0.00", F through H (cans
    ''' and the two dates) get "#0", and E and L (description and WIC type) get "@".
    ''' </summary>
    Public Function FormulaPurchasedReportPaidDetailColumnFormat() As String()
        Dim listValue As New List(Of String)
        Try
            listValue.Add("A:A,#")
            listValue.Add("B:B,#")
            listValue.Add("C:C,#")
            listValue.Add("D:D,#")
            listValue.Add("E:E,@")
            listValue.Add("F:F,#0")
            listValue.Add("G:G,#0")
            listValue.Add("H:H,#0")
            listValue.Add("I:I,#0.00")
            listValue.Add("J:J,#")
            listValue.Add("K:K,#")
            listValue.Add("L:L,@")

            Return listValue.ToArray

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Works for any day of the input month: it moves one month ahead, builds day 1 of that month,
    ''' then steps back one day. For any day in December the added month rolls into January of the
    ''' next year, and January 1 minus one day gives December 31; for a February in a leap year it
    ''' gives the 29th.
    ''' </summary>
    Public Function GetLastDayofMonth(ByVal EndMonthStartingDate As Date) As Date
        Dim EndMonth As Integer
        Dim EndYear As Integer
        Dim LastDayofMonth As Date
        EndMonth = DatePart(DateInterval.Month, DateAdd(DateInterval.Month, 1, EndMonthStartingDate))
        EndYear = DatePart(DateInterval.Year, DateAdd(DateInterval.Month, 1, EndMonthStartingDate))
        LastDayofMonth = DateAdd(DateInterval.Day, -1, New Date(EndYear, EndMonth, 1))
        Return LastDayofMonth
    End Function

#End Region

End Class

#End Region
