Partial Class dsNationalUPCFile
End Class
