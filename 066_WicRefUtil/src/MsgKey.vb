''' <summary>
''' Message numbers of WIC.Common.ResourceManager asked by the age category window.
''' </summary>
Public Enum MsgKey
    ''' <summary>"Are you sure you want to delete the selected item?"</summary>
    ConfirmDelete = 10379
End Enum
