''' <summary>
''' A Hashtable subclass that adds no members of its own.
''' </summary>
Public Class EducationContactListItems
    Inherits Hashtable

End Class
