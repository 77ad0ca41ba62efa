''' <summary>
''' Icons of the counselor contact history tree: History for the window, the root and each
''' contact, Child for each topic under a contact.
''' </summary>
Public Enum ResourceIconIndex
    History = 1
    Child = 2
End Enum
