''' <summary>
''' The running application as the windows see it: its icon.
''' </summary>
Public Class ApplicationContext

    ''' <summary>
    ''' The icon of the running program's executable; the WIC logo when the executable has none.
    ''' </summary>
    Public Shared ReadOnly Property Icon() As System.Drawing.Icon
        Get
            Dim appIcon As System.Drawing.Icon = Nothing
            Try
                appIcon = System.Drawing.Icon.ExtractAssociatedIcon(System.Windows.Forms.Application.ExecutablePath)
            Catch ex As Exception
                appIcon = Nothing
            End Try
            If appIcon Is Nothing Then
                appIcon = ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.LogoApplication)
            End If
            Return appIcon
        End Get
    End Property

End Class
