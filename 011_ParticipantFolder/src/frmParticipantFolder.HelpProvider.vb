' Declares a Windows Forms help provider field on the participant folder form's partial class,
' alongside empty property regions.
Imports WIC.Windows.Common.clsUserMessage.MessageType
Imports WIC.Windows.Participant
Imports WIC.Starter
Imports WIC.Security
Imports WIC.Participant
Imports WIC.Utilities
Imports WIC.Windows.Calendar
Imports DRALENIA.BPDS.Windows.Common
Imports WIC.WinServiceController
Imports WindowsApp = System.Windows.Forms.Application
Imports Infragistics.Win.UltraWinToolbars
Imports WIC.Local
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.CertGuidedScript

Partial Public Class frmParticipantFolder
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods in this partial class attach to its events through Handles clauses;
    ''' the field is Nothing until an instance is assigned.
    ''' </summary>
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

#Region "Properties"

#Region "Data Source Properties"

#End Region

#End Region
End Class
