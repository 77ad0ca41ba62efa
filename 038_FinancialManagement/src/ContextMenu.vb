Imports WIC.Common
Imports DRALENIA.BPDS

''' <summary>
''' The Tools drop-down of the Financial Management window: Change Password and Select Default
''' Printers. The item texts carry no access keys, since frmFinancialManagement.ContextMenuEvents
''' tells the items apart by their text. The work itself is the shared system tools of the WIC
''' windows.
''' </summary>
Public Class ContextMenu
    Inherits System.Windows.Forms.ContextMenu

    Public Enum WicMenuTypeEnum
        mtSystemTools
    End Enum

    ''' <summary>
    ''' The same handler is attached to every item.
    ''' </summary>
    Public Sub New(ByVal wmt As WicMenuTypeEnum, ByVal e As EventHandler)
        If wmt = WicMenuTypeEnum.mtSystemTools Then
            Me.MenuItems.Add(New System.Windows.Forms.MenuItem("Change Password", e))
            Me.MenuItems.Add(New System.Windows.Forms.MenuItem("Select Default Printers", e))
        End If
    End Sub

    Public Shared Sub ChangePassword_Click(ByVal brokenRules As Rules, ByVal resourceManager As ResourceManager)
        WIC.Windows.Participant.ContextMenu.ChangePassword_Click(brokenRules, resourceManager)
    End Sub

    Public Shared Sub SelectPrinters_Click(ByVal brokenRules As Rules, ByVal resourceManager As ResourceManager)
        WIC.Windows.Participant.ContextMenu.SelectPrinters_Click(brokenRules, resourceManager)
    End Sub

End Class
