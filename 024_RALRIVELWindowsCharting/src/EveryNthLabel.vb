' Builds axis label text that shows only every interval-th data value and leaves the rest blank. A
' call counter decides which labels show. It starts again after each pass of columnCount+1 items,
' or when the value drops below the last one seen.
Imports System.Runtime.InteropServices
Imports Infragistics.UltraChart.Resources

Public Class EveryNthLabel
    Implements IRenderLabel


    Private mCount As Integer
    Private mInterval As Integer
    Private mItemsPerPass As Integer
    Private mIntegerLabels As Boolean = False
    Private mLastItemLabel As Integer = 0

    Public Sub New(columnCount As Integer, interval As Integer, Optional IntegerLabels As Boolean = False)
        ' One pass covers columnCount+1 labels. For example, a columnCount of 4 resets the counter
        ' after 5 calls.
        mItemsPerPass = columnCount + 1
        mCount = 0
        mInterval = interval
        mIntegerLabels = IntegerLabels
    End Sub


    Function ToString(ByVal context As Hashtable) As String Implements IRenderLabel.ToString
        Dim value As String = String.Empty
        Dim label As String = String.Empty
        value = CStr(context.Item("DATA_VALUE"))
        If mIntegerLabels Then
            value = CType(System.Math.Round(Val(value), 0), Integer).ToString
        End If
        ' A smaller value than the last one marks the start of a new pass, so the counter is
        ' reset.
        If mItemsPerPass <= mCount Or mLastItemLabel > Convert.ToInt32(value) Then
            mCount = 0
        End If
        mLastItemLabel = Convert.ToInt32(value)
        ' With an interval of 3, counts 0, 3 and 6 get text and the others get an empty string.
        If mCount Mod mInterval = 0 Then
            label = value
        End If
        mCount += 1
        Return label
    End Function
End Class
