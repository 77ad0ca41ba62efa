''' <summary>
''' Typed collection of EducationContactItem whose indexer casts the base items to that type.
''' Contains returns True at the first item matching all five of state WIC id, contact date, method,
''' type and topic code, and False for an empty collection; dates must match exactly, time of day
''' included, and strings are compared without trimming.
''' </summary>
Public Class EducationContactItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection


#Region "  Properties  "


    Default Public Shadows Property Item(ByVal index As Integer) As EducationContactItem

        Get
            Return _
              CType(MyBase.Item(index), EducationContactItem)

        End Get
        Set(ByVal value As EducationContactItem)
            MyBase.Item(index) = value

        End Set

    End Property


#End Region
    Public Shadows Function Contains(ByVal stateWicId As String, ByVal contactDate As Date, ByVal methodCode As String, ByVal typeCode As String, ByVal topicCode As Integer) As Boolean
        Dim found As Boolean = False
        For Each educationContactItem As EducationContactItem In Me
            If educationContactItem.StateWicId = stateWicId And educationContactItem.ContactDate = contactDate And educationContactItem.MethodCode = methodCode And educationContactItem.TypeCode = typeCode And educationContactItem.TopicCode = topicCode Then
                found = True
                Exit For
            End If
        Next
        Return found
    End Function
End Class
