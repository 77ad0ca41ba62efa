' Lists the actions a caller can check access for; the aliases reuse the values of Access, Edit
' and Delete.
Namespace WIC.Security
    Public Enum AccessVerb
        Access
        View
        Add
        Edit
        Delete
        Copy
        None = Access
        Amend = Edit
        Change = Edit
        Update = Edit
        Remove = Delete
    End Enum
End Namespace
