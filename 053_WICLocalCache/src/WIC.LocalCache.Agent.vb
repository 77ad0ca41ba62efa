' Base for service agents; it loads SessionSettings once in its constructor and exposes that
' instance's IsOnLine flag for reading and writing.
Imports WIC.Common
Imports WIC.LocalCache.VendorServices

Public MustInherit Class ServiceAgentBase

    Private mSettings As SessionSettings

    Public Property IsOnLine() As Boolean
        Get
            Return mSettings.IsOnLine
        End Get
        Set(ByVal value As Boolean)
            mSettings.IsOnLine = value
        End Set
    End Property

    Public Sub New()

        Try
            mSettings = SessionSettings.Load()

        Catch ex As Exception

            Throw ex

        Finally

        End Try

    End Sub

End Class
