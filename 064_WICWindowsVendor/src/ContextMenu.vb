' Adds two menu items, password change and default printer selection, to a Windows Forms context
' menu. Each click handler forwards to a shared routine, so other code can run the same actions
' without the menu. The printer routine loads the current user's settings, edits them in a dialog,
' and saves them. The password routine shows a dialog, stores the new password through the
' security services, and rebuilds the thread principal with the new user.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Security

Imports WIC.Windows.Common

Imports WIC.ServiceAgents

Public Class ContextMenu
    Inherits System.Windows.Forms.ContextMenu

    ''' <summary>
    ''' Shared across all menu instances and replaced with a freshly fetched profile on each
    ''' confirmed password change.
    ''' </summary>
    Private Shared mUserProfile As New UserProfile
    Private WithEvents mnuChangePassword As New MenuItem("Change &Password")
    Private WithEvents mnuSelectDefaultPrinter As New MenuItem("Select &Default Printers")

    ''' <summary>
    ''' Items appear in the order added: password first, then printers.
    ''' </summary>
    Public Sub New()
        Me.MenuItems.Add(mnuChangePassword)
        Me.MenuItems.Add(mnuSelectDefaultPrinter)
    End Sub

    ''' <summary>
    ''' Settings are saved only when the dialog returns OK, so Cancel leaves the stored printer
    ''' settings untouched. The Finally block disposes the form even if loading or saving throws.
    ''' </summary>
    Public Shared Sub SelectPrinters_Click()
        Dim mthfrmDefaultPrinters As New frmDefaultPrinters
        Dim am As New WIC.Shared.Security.AuthenticationManager
        Dim settingsManager As New WIC.Shared.Settings.SettingsManager
        Dim userSettings As WIC.Shared.Settings.UserSettings
        Try
            userSettings = settingsManager.GetSettings(am.CurrentUser.UserId)
            mthfrmDefaultPrinters.PrinterSettings = userSettings.DefaultSettings.PrinterSettings
            If mthfrmDefaultPrinters.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                userSettings.DefaultSettings.PrinterSettings = mthfrmDefaultPrinters.PrinterSettings
                settingsManager.SaveSettings(userSettings)
            End If
        Catch ex As System.Exception
            Throw ex
        Finally
            mthfrmDefaultPrinters.Dispose()
            mthfrmDefaultPrinters = Nothing
            settingsManager = Nothing
        End Try
    End Sub

    Private Sub mnuSelectDefaultPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectDefaultPrinter.Click
        SelectPrinters_Click()
    End Sub

    Public Shared Sub ChangePassword_Click()
        Dim am As New WIC.Shared.Security.AuthenticationManager
        Dim oFrmSetPassword As New frmSetPassword
        Dim staffMemberLocation As Location
        Dim userId As String = am.CurrentUser.UserId
        Dim newAcctInfo As String = ""
        Dim newAcctTemp As String = ""
        Dim oUserSystem As New User
        Dim oTranslator As New Translator

        Try

            ' Captured before the dialog opens so the rebuilt principal keeps the staff member's
            ' location.
            staffMemberLocation = CType(WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location, Location)
            oFrmSetPassword.UserId = userId
            oFrmSetPassword.Password = am.CurrentUser.Password

            If oFrmSetPassword.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                'Call Account Mgr to get existing information about user
                newAcctInfo = ServiceInstance.SecurityServices.GetUser(userId)
                ' Fills oUserSystem from the account XML, then overwrites its password; this
                ' object becomes the in-memory current user.
                oTranslator.fromXML(newAcctInfo, oUserSystem)
                oUserSystem.Password = oFrmSetPassword.Password

                ' Save out new password
                mUserProfile = Instance.SecurityServicesAgent.GetUserProfile(userId)
                ' The previous password is copied into OldPassword before being overwritten.
                mUserProfile.OldPassword = mUserProfile.Password
                mUserProfile.Password = oFrmSetPassword.Password
                mUserProfile.PasswordSetDate = CType(Today.ToShortDateString, Date)
                oTranslator = New Translator
                Call oTranslator.toXML(mUserProfile, newAcctTemp)
                ServiceInstance.SecurityServices.SaveUserPassword(newAcctTemp)

                'Set new password in memory
                am.CurrentUser = oUserSystem
                ' The current principal must implement IStaffMember, or this cast throws. Its
                ' roles are carried into the new principal, so only the user object changes.
                Dim sr As Roles = CType(System.Threading.Thread.CurrentPrincipal, IStaffMember).Roles
                System.Threading.Thread.CurrentPrincipal = StaffMemberFactory.Create(oUserSystem, sr, staffMemberLocation)
                ServiceInstance.ResetSecurityCredentials()

            End If

        Catch exThrown As Exception
            Throw exThrown
        Finally
            oTranslator = Nothing
            oFrmSetPassword.Dispose()
            oFrmSetPassword = Nothing
        End Try

    End Sub

    Private Sub mnuChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChangePassword.Click
        ChangePassword_Click()
    End Sub


End Class
