Partial Class dsQUALATIAScriptItem

End Class
