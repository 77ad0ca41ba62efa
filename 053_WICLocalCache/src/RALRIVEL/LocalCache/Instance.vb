' Hands out a fresh SystemServicesAgent on each call; nothing is shared.
Imports WIC.LocalCache
Namespace Global.WIC.LocalCache
Friend Class Instance
    Friend Shared Function SystemServicesAgent() As SystemServicesAgent
        Return New SystemServicesAgent()
    End Function
End Class
End Namespace
