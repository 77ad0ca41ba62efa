''' <summary>
''' Stage of a first inventory audit. Past ItemsEntered the audit items are no longer edited.
''' </summary>
Public Enum FirstAuditStageEnum As Integer
    ItemsEntered = 0
End Enum
