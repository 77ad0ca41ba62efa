' Puts a label on a data point only where its value matches the end value of a series curve. The
' caller supplies the curve end values and their labels as parallel arrays.
Imports Infragistics.UltraChart.Resources

Public Class SeriesCurveLabel
    Implements IRenderLabel

    Private mSeriesCurveEndValues(1) As Double
    Private mSeriesCurveLabels(1) As String
    Private mMinVal As Double
    Private mMaxVal As Double

    Public Sub New(minval As Integer, maxval As Integer, seriesValues() As Double, seriesLabels() As String)
        mSeriesCurveEndValues = seriesValues 'assign values from where control was called from
        mSeriesCurveLabels = seriesLabels 'assign values from where control was called from
        ' The first element is taken as the maximum and the second-to-last as the minimum.
        mMaxVal = mSeriesCurveEndValues(0)
        mMinVal = mSeriesCurveEndValues(mSeriesCurveEndValues.Length - 2)
    End Sub


    Function ToString(ByVal context As Hashtable) As String Implements IRenderLabel.ToString
        For i = 0 To mSeriesCurveEndValues.Length - 1
            ' Both sides are rounded to one decimal, so 12.34 and 12.26 both match 12.3. The first
            ' match wins, and no match gives Nothing.
            If Math.Round(mSeriesCurveEndValues(i), 1) = Math.Round(context.Item("DATA_VALUE"), 1) Then
                Return (mSeriesCurveLabels(i))
            End If
        Next
        Return Nothing
    End Function
End Class
