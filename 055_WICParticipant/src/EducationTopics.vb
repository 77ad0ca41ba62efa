''' <summary>
''' Typed collection of EducationTopic whose filters each scan by index and return a new collection
''' of the matches in their original order, empty when none match. The single-field filters on
''' method, type and WIC status trim the stored value but not the argument, so a stored "1 " matches
''' "1" while an argument of "1 " matches nothing; FilterByTopicCode compares integers.
''' FilterByContactMethodContactType compares untrimmed values and checks WIC status only when the
''' type code is "1": type "1" needs method, type and status to agree, any other type only method
''' and type.
''' </summary>
Public Class EducationTopics
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Properties "

    Default Public Shadows Property Item(ByVal index As Integer) As EducationTopic

        Get
            Return CType(MyBase.Item(index), EducationTopic)
        End Get
        Set(ByVal value As EducationTopic)
            MyBase.Item(index) = value
        End Set
    End Property

#End Region

#Region " Functions "

    Public Function FilterByContactMethod(ByVal educationContactMethod As String) As EducationTopics
        Dim index As Integer
        Dim filteredEducationTopics As EducationTopics = New EducationTopics

        For index = 0 To Me.Count - 1
            If Me.Item(index).MethodCode.Trim = educationContactMethod Then
                filteredEducationTopics.Add(Me.Item(index))
            End If
        Next

        Return filteredEducationTopics

    End Function

    Public Function FilterByContactType(ByVal educationContactTypeCode As String) As EducationTopics
        Dim index As Integer
        Dim filteredEducationTopics As EducationTopics = New EducationTopics

        For index = 0 To Me.Count - 1
            If Me.Item(index).TypeCode.Trim = educationContactTypeCode Then
                filteredEducationTopics.Add(Me.Item(index))
            End If
        Next

        Return filteredEducationTopics

    End Function

    Public Function FilterByWicStatus(ByVal wicStatus As String) As EducationTopics
        Dim index As Integer
        Dim filteredEducationTopics As EducationTopics = New EducationTopics

        For index = 0 To Me.Count - 1
            If Me.Item(index).WicStatus.Trim = wicStatus Then
                filteredEducationTopics.Add(Me.Item(index))
            End If
        Next

        Return filteredEducationTopics

    End Function

    Public Function FilterByTopicCode(ByVal topicCode As Integer) As EducationTopics
        Dim index As Integer
        Dim filteredEducationTopics As EducationTopics = New EducationTopics

        For index = 0 To Me.Count - 1
            If Me.Item(index).TopicCode = topicCode Then
                filteredEducationTopics.Add(Me.Item(index))
            End If
        Next

        Return filteredEducationTopics

    End Function
    Public Function FilterByContactMethodContactType(ByVal educationMethodCode As String, ByVal educationTypeCode As String, ByVal WicStatusCode As String) As EducationTopics
        Dim index As Integer
        Dim filteredEducationTopics As EducationTopics = New EducationTopics

        For index = 0 To Me.Count - 1
            'Added this logic in v2.27 release
            If educationTypeCode = "1" Then
                If Me.Item(index).MethodCode = educationMethodCode And Me.Item(index).TypeCode = educationTypeCode And Me.Item(index).WicStatus = WicStatusCode Then
                    filteredEducationTopics.Add(Me.Item(index))
                End If
            Else 'NORMAL FILTER LOGIC 
                If Me.Item(index).MethodCode = educationMethodCode And Me.Item(index).TypeCode = educationTypeCode Then
                    filteredEducationTopics.Add(Me.Item(index))
                End If
            End If
        Next

        Return filteredEducationTopics
    End Function

#End Region

End Class
