''' <summary>
''' Defines void reason codes as one-character string constants, digits "0" to "9" and then "A". The
''' class is MustInherit, so it is never instantiated and is only read through its constants.
''' </summary>
Public MustInherit Class VoidReasonTypeEnum
    Public Const vrtAlignment As String = "0"
    Public Const vrtDamagedFoodInstrumentStockNotPrinted As String = "1"
    Public Const vrtDamagedFoodInstrumentPrinted As String = "2"
    Public Const vrtFoodPrescriptionChange As String = "3"
    Public Const vrtMovingOutofState As String = "4"
    Public Const vrtParticipantReturned As String = "5"
    Public Const vrtParticipantTerminated As String = "6"
    Public Const vrtPrintedinError As String = "7"
    Public Const vrtCustodyChange As String = "8"
    Public Const vrtOther As String = "9"
    Public Const vrtHouseholdChange As String = "A"
End Class
