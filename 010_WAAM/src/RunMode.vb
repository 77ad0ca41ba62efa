''' <summary>
''' How frmWAAM decides which shortcuts start checked. InstallationInProgress (the default) takes
''' each entry's Default from Shortcuts.xml and does not allow Cancel; PostInstallation checks the
''' entries whose .lnk file already exists in the shortcut folder.
''' </summary>
Public Enum RunMode
    InstallationInProgress
    PostInstallation
End Enum
