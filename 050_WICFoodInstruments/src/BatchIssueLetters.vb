' Builds comma-separated mail-merge text from the BatchIssueLetter items in this collection. A
' header row of property names comes first, then one row per item, all found by reflection over
' BatchIssueLetter's public properties. Only String and DateTime properties become columns.
Imports DRALENIA.BPDS
Imports System.Text
Imports System.Reflection

Public Class BatchIssueLetters
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Shadows Default ReadOnly Property Item(ByVal index As Integer) As BatchIssueLetter
        Get
            Return CType(MyBase.Item(index), BatchIssueLetter)
        End Get
    End Property

    Public Function GetMailMergeDataSource() As String

        Dim sb As New StringBuilder()
        Dim ListSeparator As Char = ","c
        Dim lfl As New BatchIssueLetter
        Dim propertyInfos As PropertyInfo()

        ' The same property array is reused for the header and for every row, so values stay
        ' aligned under their column names.
        propertyInfos = lfl.GetType().GetProperties()

        ' loop through the list adding the columns
        ' this creates the column names on line 1
        Dim propertyInfo As PropertyInfo
        Dim value As Object
        For Each propertyInfo In propertyInfos
            ' Types are matched by name ("String", "DateTime"), and other types are skipped. Every
            ' field, the last included, is followed by a comma.
            Select Case propertyInfo.PropertyType.Name
                Case GetType(String).Name
                    sb.Append(propertyInfo.Name)
                    sb.Append(ListSeparator)

                Case GetType(DateTime).Name
                    sb.Append(propertyInfo.Name)
                    sb.Append(ListSeparator)
            End Select
        Next

        'add a new line
        sb.Append(vbCrLf)
        'add each row of data
        For Each lfl In Me
            For Each propertyInfo In propertyInfos
                value = propertyInfo.GetValue(lfl, Nothing)
                Select Case propertyInfo.PropertyType.Name
                    Case GetType(String).Name
                        Dim testString As String = CStr(value)
                        sb.Append(ControlChars.Quote)
                        If Not value Is Nothing Then
                            ' Embedded quotes are doubled, so 5" box becomes "5"" box". A Nothing
                            ' value gives an empty quoted field.
                            sb.Append(value.ToString().Replace(ControlChars.Quote, ControlChars.Quote & ControlChars.Quote))
                        End If
                        sb.Append(ControlChars.Quote)
                        sb.Append(ListSeparator)
                    Case GetType(DateTime).Name
                        sb.Append(ControlChars.Quote)
                        sb.Append(Format(CDate(value), "MM/dd/yyyy"))
                        sb.Append(ControlChars.Quote)
                        sb.Append(ListSeparator)
                End Select

            Next
            ' Each row ends with CRLF. An empty collection yields only the header line.
            sb.Append(vbCrLf)
        Next

        Return sb.ToString()

    End Function

End Class
