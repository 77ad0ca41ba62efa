Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' The participant part of a participant window's title, which the folder, the certification
        ''' guided script and the mid-certification assessment put after their own prefix ("PF", "CGS",
        ''' "MCA"): " - name - category, age - State WIC ID: id - Household ID: id", followed by
        ''' " - Certification Pending" when a certification is pending and " - No Valid Certification"
        ''' when the current certification does not count. A pregnant woman's age is the weeks of
        ''' gestation from her last menstrual period when it is known (see DescriptiveValueOfAge).
        ''' </summary>
        Public Shared Function GetParticipantDescription(ByVal firstName As String, ByVal middleInitial As String, ByVal lastName As String, _
                                                         ByVal wicStatusCode As String, ByVal dateOfBirth As Date, ByVal stateWicId As String, _
                                                         ByVal householdId As String, ByVal lmpStartDate As Date, _
                                                         ByVal pendingCertificationId As Integer, ByVal isCertificationValid As Boolean) As String
            Dim text As New System.Text.StringBuilder
            text.Append(" - ").Append(BuildParticipantNameWithPeriod(firstName, middleInitial, lastName))

            Dim category As String = String.Empty
            Select Case wicStatusCode
                Case Enums.WicStatusCode.Pregnant : category = Enums.WicStatusCodeText.Pregnant
                Case Enums.WicStatusCode.BreastFeeding : category = Enums.WicStatusCodeText.BreastFeeding
                Case Enums.WicStatusCode.NonBreastFeeding : category = Enums.WicStatusCodeText.NonBreastFeeding
                Case Enums.WicStatusCode.Infant : category = Enums.WicStatusCodeText.Infant
                Case Enums.WicStatusCode.Child : category = Enums.WicStatusCodeText.Child
            End Select

            Dim age As String = String.Empty
            If wicStatusCode = Enums.WicStatusCode.Pregnant AndAlso lmpStartDate > Date.MinValue Then
                age = DescriptiveValueOfAge(lmpStartDate, wicStatusCode, Date.Today, True, False, False)
            ElseIf dateOfBirth > Date.MinValue Then
                age = DescriptiveValueOfAge(dateOfBirth, wicStatusCode, Date.Today, False, False, False)
            End If

            If category.Length > 0 OrElse age.Length > 0 Then
                text.Append(" - ").Append(category)
                If category.Length > 0 AndAlso age.Length > 0 Then text.Append(", ")
                text.Append(age)
            End If
            text.Append(" - State WIC ID: ").Append(stateWicId)
            text.Append(" - Household ID: ").Append(householdId)
            If pendingCertificationId <> 0 Then text.Append(" - Certification Pending")
            If Not isCertificationValid Then text.Append(" - No Valid Certification")
            Return text.ToString
        End Function

    End Class

End Namespace
