''' <summary>
''' The messages the organization list shows, by their number in the message file.
''' InsufficientPermissions takes the action and the object ("edit", "Organization"); the delete
''' question and the in-use notice speak of the selected item.
''' </summary>
Public Enum MessageStringEnum
    InsufficientPermissions = 5109
    DeleteConfirmationTemplate = 10379
    DeleteNotAllowedTemplate = 10380
End Enum
