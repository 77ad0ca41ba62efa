' Maps an access verb to the lowest access level it needs, and turns a verb into its enum name.
' Both functions are shared and keep no state.
Option Strict On
Option Explicit On 

Imports System

Imports DRALENIA.BPDS

Namespace WIC.Security
    Public Class SecurityUtilities
        ''' <summary>
        ''' Aliases reach the same cases because they share values. For example, Update equals Edit,
        ''' so it needs altFull. Any integer outside the defined values falls to Case Else and gets
        ''' altView.
        ''' </summary>
        Public Shared Function GetMinimumAccessLevel(AccessVerb As AccessVerb) As AccessLevelTypeEnum
            Select Case AccessVerb
                Case WIC.Security.AccessVerb.Access
                    Return AccessLevelTypeEnum.altView
                Case WIC.Security.AccessVerb.Add
                    Return AccessLevelTypeEnum.altAdd
                Case WIC.Security.AccessVerb.Copy
                    Return AccessLevelTypeEnum.altView
                Case WIC.Security.AccessVerb.Delete
                    Return AccessLevelTypeEnum.altFull
                Case WIC.Security.AccessVerb.Edit
                    Return AccessLevelTypeEnum.altFull
                Case WIC.Security.AccessVerb.View
                    Return AccessLevelTypeEnum.altView
                Case Else
                    Return AccessLevelTypeEnum.altView
            End Select
        End Function

        Public Shared Function GetAccessVerbString(AccessVerb As AccessVerb) As String
            ' Edit, Amend, Change and Update share one value, so which of those names comes back
            ' is not fixed by .NET. An undefined value gives Nothing.
            Return [Enum].GetName(GetType(WIC.Security.AccessVerb), AccessVerb)
        End Function
    End Class
End Namespace
