' Rebuilds a URL from the configured services base address plus the last name segment of the given
' URL.
Imports System.IO
Imports WIC.Common

Module Utility

    Friend Function MapURL(ByVal Url As String) As String

        Dim Settings As SessionSettings = SessionSettings.Load()


        Return Path.Combine(Settings.WicServicesURL, Path.GetFileName(Url))
    End Function

End Module
