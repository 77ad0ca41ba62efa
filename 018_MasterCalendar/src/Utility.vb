Imports System.IO
Imports WIC.Common
Imports WIC.ServiceAgents

''' <summary>
''' Provides helper functions for the client
''' </summary>
Module Utility

    ''' <summary>
    ''' Given the relative path to a file on the server, return the fully qualified
    ''' URL.
    ''' </summary>
    ''' <param name="Url">Relative path to file</param>
    ''' <returns>Fully qualified path</returns>
    ''' <remarks>Assumes files are located on the same host and root directory as
    ''' the ServiceLocation returns</remarks>
    Friend Function MapURL(ByVal Url As String) As String
        Dim ss As New SessionSettings
        ss = SessionSettings.Load
        ' Any folders in Url are dropped. Only the file name is kept and joined to WicServicesURL,
        ' so a/b/c.pdf yields c.pdf there.
        Return Path.Combine(ss.WicServicesURL, Path.GetFileName(Url))
    End Function

End Module
