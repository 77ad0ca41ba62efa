''' <summary>
''' Asks for the name under which the EBT redemption search parameters are saved. Save closes the
''' dialog with OK; the caller reads textParameterName and checks the name.
''' </summary>
Public Class frmEBTSaveParameters

End Class
