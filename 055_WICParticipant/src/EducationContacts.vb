''' <summary>
''' Typed collection of EducationContact kept in ascending ContactDate order by AddItem, which
''' appends and then re-sorts the whole collection on every call. FilterByContactMethod throws when
''' the method code is empty or only spaces; otherwise it adds each contact whose MethodCode equals
''' the argument exactly, without trimming, to a new collection through AddItem, so the result is
''' also in ascending date order. Clearing the local variable in Finally does not affect the
''' collection already returned. Adding through the base Add skips the sort, which
''' GetRecentEducationContactForCertification makes up for by sorting before its backward scan.
''' </summary>
Public Class EducationContacts
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Properties "

    Default Public Shadows Property Item(ByVal index As Integer) As EducationContact

        Get
            Return CType(MyBase.Item(index), EducationContact)
        End Get
        Set(ByVal value As EducationContact)
            MyBase.Item(index) = value
        End Set
    End Property

#End Region

#Region " Functions "
    Public Sub AddItem(ByVal educationContact As EducationContact)
        Me.Add(educationContact)
        Me.Sort("ContactDate", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
    End Sub

    Public Function FilterByContactMethod(ByVal educationContactMethod As String) As EducationContacts
        Dim rtnEducationContacts As EducationContacts = New EducationContacts
        Dim filteredEducationContacts As EducationContacts = New EducationContacts
        Dim filters As DRALENIA.BPDS.DataAccess.Filters = New DRALENIA.BPDS.DataAccess.Filters 'the Filter class
        Try
            If educationContactMethod.Trim.Length = 0 Then
                Throw New Exception("educationContactMethod  is required. Operation cancelled.")

            End If

            For Each educationContact As EducationContact In Me
                If educationContact.MethodCode = educationContactMethod Then
                    filteredEducationContacts.AddItem(educationContact)
                End If
            Next

            Return filteredEducationContacts

        Catch ex As Exception
            Throw ex
        Finally
            filters = Nothing
            rtnEducationContacts = Nothing
            filteredEducationContacts = Nothing
        End Try

    End Function

    ''' <summary>
    ''' This sorts the collection in place as a side effect. It returns the last match in ascending
    ''' ContactDate order, which is the most recent contact with that CertStartDate, or Nothing when
    ''' there is none.
    ''' </summary>
    Public Function GetRecentEducationContactForCertification(ByVal certStartDate As DateTime) As EducationContact

        If Me.Count > 0 Then
            Me.Sort("ContactDate", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim educationContact As EducationContact = Me(i)
                If certStartDate = educationContact.CertStartDate Then
                    Return educationContact
                End If
            Next
            Return Nothing
        Else
            Return Nothing
        End If
    End Function


#End Region

End Class
