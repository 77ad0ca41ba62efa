' Wraps a value in one of five SQL aggregate functions, formatting the value with
' StringUtil.GetValue.
Imports System.Text

Namespace DataAccess
Public Class FunctionBuilder

    Public Enum FunctionTypeEnum
        ftMin
        ftMax
        ftSum
        ftAvg
        ftCount
    End Enum

    Public Function Build(ByVal ft As FunctionTypeEnum, ByVal Obj As Object) As String
        Dim FunctionString As New StringBuilder

        Select Case ft
            Case FunctionTypeEnum.ftMax
                FunctionString.Append("max(")
            Case FunctionTypeEnum.ftMin
                FunctionString.Append("min(")
            Case FunctionTypeEnum.ftSum
                FunctionString.Append("sum(")
            Case FunctionTypeEnum.ftAvg
                FunctionString.Append("avg(")
            Case FunctionTypeEnum.ftCount
                FunctionString.Append("count(")
        End Select

        ' A String argument gets quoted here, so a column name should be passed as a Token:
        ' Build(ftMax, New Token("AMOUNT")) gives max(AMOUNT), while the string "AMOUNT" gives
        ' max('AMOUNT').
        FunctionString.Append(StringUtil.GetValue(Obj))
        FunctionString.Append(")")
        Return FunctionString.ToString
    End Function

End Class
End Namespace
