''' <summary>
''' Values of the EBT pending-transaction processing.
''' </summary>
Public NotInheritable Class TipiConstants

    ''' <summary>
    ''' How the script items handed to SendEBTVoid are recorded (its TransactionType argument).
    ''' QUALATIA_Script_Items_As_Old_Items: the items read back from the processor are the old items
    ''' of a pending void being resolved, recorded as voids (transaction type 3).
    ''' </summary>
    Public Enum Pending_Void_Indicator_Input_Type
        QUALATIA_Script_Items_As_Old_Items = 3
    End Enum

    Private Sub New()
    End Sub

End Class
