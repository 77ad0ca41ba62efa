' Builds filtered lists of enum values. Each shared property walks every value of its enum and
' keeps only those whose integer code is in a fixed set. It returns a new list on every call.
Imports System.Collections.Generic

Public Class TypeEnumLists

    Public Shared ReadOnly Property ApplicationEvents() As List(Of Integer)
        Get
            Dim al As Array = System.Enum.GetValues(GetType(EventsTypeEnum))
            Dim appEvents As List(Of Integer) = New List(Of Integer)
            Dim i As Integer
            For i = 0 To al.Length - 1
                ' Values are compared as integers. An enum member whose code is not in the case
                ' list is dropped, and a listed code that no member carries never appears.
                Select Case CInt(al(i))
                    Case 1, 3, 4, 7, 8, 10, 11, 12, 14, 18, 19, 21, 22, 23,
                        40, 42, 44, 46, 51, 52, 53, 55, 59
                        appEvents.Add(al(i))
                End Select
            Next

            Return appEvents
        End Get
    End Property

    Public Shared ReadOnly Property ApplicationFollowups() As List(Of Integer)
        Get
            Dim al As Array = System.Enum.GetValues(GetType(FollowupActivitiesTypeEnum))
            Dim appFollowups As List(Of Integer) = New List(Of Integer)
            Dim i As Integer
            For i = 0 To al.Length - 1
                ' The same filtering as ApplicationEvents, applied to the follow-up activity enum
                ' with its own set of codes.
                Select Case CInt(al(i))
                    Case 2, 4, 5, 6, 8, 9, 12, 13, 14, 15, 16, 17, 20, 23,
                        24, 25, 27, 28, 29, 30, 37, 38, 39, 41, 43, 45,
                        51, 54, 56, 57, 66, 67
                        appFollowups.Add(al(i))
                End Select
            Next
            Return appFollowups
        End Get
    End Property

End Class
