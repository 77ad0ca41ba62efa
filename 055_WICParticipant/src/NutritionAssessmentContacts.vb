
<Serializable()> _
Public Class NutritionAssessmentContacts
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Overridable Overloads Property Item(ByVal index As Integer) As NutritionAssessmentContact
        Get
            Return CType(MyBase.Item(index), NutritionAssessmentContact)
        End Get
        Set(ByVal Value As NutritionAssessmentContact)
            MyBase.Item(index) = Value
        End Set
    End Property

    Public Function HasContactForCertification(ByVal CertStartDate As Date) As Boolean

        'if there are no Nutrition Contacts for this participant at all, then there cannot be one for
        'this particular certification start date
        If Me.Count <= 0 Then
            Return False
        End If

        'check to see if there is a contact for this certification
        Dim c As NutritionAssessmentContact
        For e As Integer = 0 To Me.Count - 1
            c = Me(e)
            ' Contacts with no certification date (MinValue) never match, so asking for MinValue
            ' always returns False.
            If c.CertStartDate <> Date.MinValue AndAlso c.CertStartDate = CertStartDate Then Return True
        Next

        'if we make it this far there is no contact for the given certification so return false
        Return False
    End Function

    ''' <summary>
    ''' Returns the latest contact (by date/time), optionally limited to the given certification
    ''' </summary>
    ''' <param name="CertStartDate">Certification Start Date</param>
    Public Function GetLatestContact(Optional ByVal CertStartDate As Date = Nothing) As NutritionAssessmentContact

        If Me.Count > 0 Then

            Dim latestNAContactDate As Date = Date.MinValue
            Dim latestNAContactIndex As Integer = -1

            For vctr As Integer = 0 To Me.Count - 1
                Dim e As NutritionAssessmentContact = Me(vctr)
                If e IsNot Nothing Then
                    ' Strict less-than keeps the earliest index among equal contact dates, and a
                    ' contact dated MinValue is never picked.
                    If latestNAContactDate < Me(vctr).ContactDate Then
                        ' A Date cannot be null in VB, so Nothing here is Date.MinValue and
                        ' passing MinValue means no certification filter.
                        If CertStartDate = Nothing Then
                            latestNAContactDate = Me(vctr).ContactDate
                            latestNAContactIndex = vctr
                        ElseIf CertStartDate <> Nothing AndAlso Me(vctr).CertStartDate = CertStartDate Then
                            'the latest contact has to be associated with the same certification
                            latestNAContactDate = Me(vctr).ContactDate
                            latestNAContactIndex = vctr
                        End If
                    End If
                End If
            Next
            If latestNAContactIndex >= 0 AndAlso latestNAContactIndex < Me.Count Then
                Return Me(latestNAContactIndex)
            End If
        End If

        ' Nothing is returned for an empty collection or when no non-null contact matches the
        ' certification.
        Return Nothing

    End Function


End Class
