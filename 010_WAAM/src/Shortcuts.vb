''' <summary>
''' The list of shortcuts read from Shortcuts.xml, in file order:
''' &lt;Shortcuts&gt;&lt;Shortcut&gt;&lt;Name/&gt;&lt;Assembly/&gt;&lt;Arguments/&gt;&lt;Icon/&gt;&lt;Default&gt;true&lt;/Default&gt;&lt;/Shortcut&gt;...&lt;/Shortcuts&gt;
''' </summary>
<System.Xml.Serialization.XmlRoot("Shortcuts")> _
Public Class Shortcuts
    Inherits List(Of Shortcut)

    Public Shared Function Load(ByVal filename As String) As Shortcuts
        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(Shortcuts))
        Using reader As New System.IO.StreamReader(filename)
            Return CType(serializer.Deserialize(reader), Shortcuts)
        End Using
    End Function

End Class
