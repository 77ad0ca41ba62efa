' Typed collection of EducationContact objects, kept sorted with the newest contact first. AddItem
' re-sorts after every insert. FilterByContactMethod builds a new collection through AddItem, so
' its result keeps the same order.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess


Public Class EducationContacts
    Inherits BusinessObjectCollection

#Region " public methods "
    Default Public ReadOnly Property Items( _
                                       ByVal index As Integer) As EducationContact

        Get
            Return CType(MyBase.Item(index), EducationContact)
        End Get

    End Property

    Public Overloads Sub AddItem( _
                            ByVal educationContact As EducationContact)

        Add(educationContact)
        ' Sorting after each add keeps ContactDate descending, at the cost of a full sort per
        ' insert.
        Sort( _
            "ContactDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending)

    End Sub

    Public Function FilterByContactMethod( _
                                              ByVal educationContactMethod As String) As EducationContacts

        Dim contactEducations As EducationContacts = New EducationContacts
        Dim filteredContactEducations As EducationContacts
        Dim contactFilters As Filters = New Filters

        Try

            ' A blank or whitespace-only method is rejected. A Nothing argument fails even
            ' earlier, on Trim.
            If educationContactMethod.Trim.Length = 0 Then
                Throw New Exception("educationContactMethod  is required. Operation cancelled.")
            End If

            Dim contactEducation As EducationContact

            filteredContactEducations = New EducationContacts

            For Each contactEducation In Me

                ' The argument is compared with = against MethodCode without trimming, so " A"
                ' does not match "A".
                If contactEducation.MethodCode = educationContactMethod Then
                    filteredContactEducations.AddItem(contactEducation)
                End If
            Next

            Return filteredContactEducations

        Catch ex As Exception
            Throw ex
        Finally
            contactFilters = Nothing
            contactEducations = Nothing
            ' Clearing these locals does not affect the caller, because the Return value has
            ' already been taken.
            filteredContactEducations = Nothing
        End Try

    End Function

#End Region

End Class
