' Supplies fixed progress-bar text for saving changes: one message while changes are saved and
' preload tables processed, another once the changes have been saved.
Imports Wic.Common.CommonSettings.CommonStatusCodes
Imports Wic.Common.CommonSettings.CommonCategories
Module modMIMETOSaving

#Region "Constants"
    Public Class MIMETOProgressBarMessages
        ''' <summary>
        ''' Shared and read-only, so callers read this text without an instance and cannot change
        ''' it.
        ''' </summary>
        Public Shared ReadOnly Property ProgressBarSavingMessage As String
            Get
                Return "Saving changes and processing preload tables."
            End Get
        End Property
        Public Shared ReadOnly Property ProgressBarSavingChangesDone As String
            Get
                Return "Changes have been saved."
            End Get
        End Property
    End Class
#End Region

End Module
