Namespace Global.WIC.Utilities

    ''' <summary>
    ''' The shared helpers that the food instrument files call as WIC.Utilities functions
    ''' (Utilities.IsItNull, or unqualified where the file imports WIC.Utilities); they are those of
    ''' WIC.Common.Utilities.
    ''' </summary>
    Friend Module CommonUtilities

        ''' <summary>
        ''' A database value, or the default of its type when it is DBNull or Nothing: "" for text,
        ''' 0 for numbers and Nothing (an empty date) for dates. Text comes back trimmed.
        ''' </summary>
        Public Function IsItNull(ByVal value As Object, ByVal type As WIC.Common.SQLDBTypeEnum) As Object
            If value Is Nothing OrElse value Is System.DBNull.Value Then
                Return WIC.Common.Utilities.IsNull(value, type)
            End If
            If type = WIC.Common.SQLDBTypeEnum.ftString Then
                Return CStr(value).Trim
            End If
            Return value
        End Function

        Public Function SQLFormat(ByVal value As Object, Optional ByVal trimValue As Boolean = False) As String
            Return WIC.Common.Utilities.SQLFormat(value, trimValue)
        End Function

        Public Function GetMachineId() As String
            Return WIC.Common.Utilities.GetMachineId
        End Function

        Public Function ConvertStringToBoolean(ByVal flagYesNo As String) As Boolean
            Return WIC.Common.Utilities.ConvertStringToBoolean(flagYesNo)
        End Function

        Public Function FormatPersonName(ByVal firstName As String, ByVal middleName As String, ByVal lastName As String) As String
            Return WIC.Common.Utilities.FormatPersonName(firstName, middleName, lastName)
        End Function

        Public Function BuildParticipantName(ByVal firstName As String, ByVal middleInitial As String, ByVal lastName As String) As String
            Return WIC.Common.Utilities.BuildParticipantName(firstName, middleInitial, lastName)
        End Function

    End Module

End Namespace
