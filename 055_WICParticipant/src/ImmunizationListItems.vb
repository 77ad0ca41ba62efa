''' <summary>
''' A Hashtable subclass that adds no members of its own.
''' </summary>
Public Class ImmunizationListItems
    Inherits Hashtable
End Class
