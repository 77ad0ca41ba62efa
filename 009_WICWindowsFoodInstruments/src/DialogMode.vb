''' <summary>
''' Whether frmFoodPrescription2 adds a new food prescription or edits the one it was given.
''' </summary>
Public Enum DialogMode
    AddMode
    EditMode
End Enum
