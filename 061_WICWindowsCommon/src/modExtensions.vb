' Extension methods that move numeric editor values between Decimal, DBNull and text, and that
' export a DataGridView's visible columns as comma-separated text. The export records the visible
' column indexes while writing the header, so each data row emits the same columns in the same
' order.
Imports System.Runtime.CompilerServices
Imports System.Text

Public Module modExtensions

    <Extension()>
    Function GetSafeDecimalValue(d As UltraNumericEditorControl) As Decimal
        ' DBNull reads as zero, so callers cannot tell an empty editor from one that holds 0.
        If IsDBNull(d.Value) Then Return Decimal.Zero

        Return d.Value
    End Function

    <Extension()>
    Function GetValueAsCVSDecimal(d As UltraNumericEditorControl) As String
        ' An empty string stands for DBNull, matching what SetValueFromSOLMETORDecimal turns back
        ' into DBNull.
        If IsDBNull(d.Value) Then Return ""

        Return CDec(d.Value).ToString
    End Function

    <Extension()>
    Sub SetValueFromSOLMETORDecimal(une As UltraNumericEditorControl, sDecimal As String)
        Dim dec As Decimal

        ' Any text that Decimal.TryParse rejects, including an empty string or Nothing, sets the
        ' editor to DBNull instead of throwing. Parsing follows the current culture.
        If Decimal.TryParse(sDecimal, dec) Then
            une.Value = dec
        Else
            une.Value = DBNull.Value
        End If
    End Sub

    <Extension()>
    Function ConvertToCsvText(dgv As DataGridView) As String
        ' The field separator is a comma, and the same character is scrubbed out of headers and
        ' values.
        Dim cVbTab As Char = ","c
        Dim sb As New StringBuilder
        Dim ciVisibleColumnIndexes As New List(Of Integer)
        Dim iColumnCounter As Integer

        '   Grab column headers
        '-------------------------------------------------------------------
        iColumnCounter = 0
        For Each Col As DataGridViewColumn In dgv.Columns
            If Col.Visible Then
                ciVisibleColumnIndexes.Add(Col.Index)
                If iColumnCounter > 0 Then sb.Append(cVbTab)
                '   remove commas and CR/LF from headers
                sb.Append(Replace(Replace("" & Col.HeaderText, cVbTab, " "), ControlChars.CrLf, "  "))
                iColumnCounter = iColumnCounter + 1
            End If
        Next Col

        '   Grab all visible data values
        '-------------------------------------------------------------------
        For Each row As DataGridViewRow In dgv.Rows
            ' The line break goes before each row rather than after it, so the text ends without a
            ' trailing newline.
            If sb.Length > 0 Then sb.Append(ControlChars.CrLf)
            iColumnCounter = 0
            '   start building the line of text
            For Each iCol As Integer In ciVisibleColumnIndexes
                If iColumnCounter > 0 Then sb.Append(cVbTab)
                '   remove commas and CR/LF from data
                sb.Append(Replace(Replace("" & row.Cells(iCol).Value, cVbTab, " "), ControlChars.CrLf, "  "))
                iColumnCounter = iColumnCounter + 1
            Next
        Next
        Return sb.ToString
    End Function

End Module
