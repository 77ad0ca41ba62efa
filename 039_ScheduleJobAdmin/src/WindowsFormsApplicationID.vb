''' <summary>
''' Icon numbers of WIC.Common.ResourceManager.GetIcon: the program's icon, 4030, as its other
''' screens show it.
''' </summary>
Public Enum WindowsFormsApplicationID
    ScheduleJobAdminApp = 4030
End Enum
