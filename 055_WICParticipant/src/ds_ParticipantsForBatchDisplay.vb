' Extends the typed PARTICIPANTSFORBATCH table of ds_ParticipantsForBatchDisplay so it can be
' filled from rows of ds_uspGetParticipantsForBatch. AddRow copies one source row field by field
' into a new row, turns string dates into Date values, adds a description the caller passes in
' separately, and then appends the row. A ColumnChanging handler on the same table watches for
' changes to the CertTermReasonDesc column.
Partial Class ds_ParticipantsForBatchDisplay
    Partial Class PARTICIPANTSFORBATCHDataTable

        ''' <summary>
        ''' Raised before a column's value is committed in this table; the check lets through only
        ''' changes to CertTermReasonDesc.
        ''' </summary>
        Private Sub PARTICIPANTSFORBATCHDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.CertTermReasonDescColumn.ColumnName) Then
                'Add user code here
            End If

        End Sub

        ''' <summary>
        ''' R1 supplies every column except CertTermReasonDesc, which comes from the caller; a
        ''' Nothing or empty description leaves that column unassigned.
        ''' </summary>
        Public Sub AddRow(ByVal R1 As WIC.Participant.ds_uspGetParticipantsForBatch.dtGetParticipantsForBatchRow, ByVal CertTermReasonDesc As String)
            ' The new row has this table's schema but stays detached until Rows.Add, so an
            ' exception in any conversion below leaves the table unchanged.
            Dim newRow As PARTICIPANTSFORBATCHRow = Me.NewPARTICIPANTSFORBATCHRow
            newRow.STATEWICID = R1.StateWicId
            newRow.HOUSEHOLDID = R1.HouseHoldId
            newRow.LASTNAME = R1.LastName
            newRow.FIRSTNAME = R1.FirstName
            newRow.MIDDLEINITIAL = R1.MiddleInitial
            newRow.CITY = R1.City
            newRow.CLINIC = R1.Clinic
            ' Source dates arrive as strings and are converted only when non-empty, so a blank DOB
            ' leaves the column unset instead of failing in CType. A non-empty string that does
            ' not parse as a date under the current culture throws InvalidCastException.
            If (Not String.IsNullOrEmpty(R1.DOB)) Then
                newRow.DOB = CType(R1.DOB, Date)
            End If
            If (Not String.IsNullOrEmpty(R1.LastLdtu)) Then
                newRow.LASTLDTU = CType(R1.LastLdtu, Date)
            End If
            newRow.CATEGORY = R1.Category
            If (Not String.IsNullOrEmpty(R1.CertEndDate)) Then
                newRow.CERTENDDATE = CType(R1.CertEndDate, Date)
            End If
            If (Not String.IsNullOrEmpty(R1.MidCertDueDate)) Then
                newRow.MIDCERTDUEDATE = CType(R1.MidCertDueDate, Date)
            End If
            newRow.IssuanceFrequency = R1.IssuanceFrequency
            If (Not String.IsNullOrEmpty(R1.LastNutEdu)) Then
                ' CDate does the same string-to-Date conversion as the CType calls above.
                newRow.LASTNUTEDU = CDate(R1.LastNutEdu)
            End If
            If (Not String.IsNullOrEmpty(R1.LastAnthrop)) Then
                newRow.LASTANTHROP = CDate(R1.LastAnthrop)
            End If
            If (Not String.IsNullOrEmpty(R1.LastBloodWork)) Then
                newRow.LASTBLOODWORK = CDate(R1.LastBloodWork)
            End If
            newRow.READY = R1.Ready
            newRow.ISSUES = R1.Issues
            If (Not String.IsNullOrEmpty(R1.CertStartDate)) Then
                newRow.CERTSTARTDATE = CType(R1.CertStartDate, Date)
            End If
            newRow.CLINICID = R1.ClinicId
            newRow.AGENCYID = R1.AgencyId
            newRow.CERTTERMREASON = R1.CertTermReason
            newRow.ISTERMED = R1.IsTermed
            newRow.ISSUES2 = R1.Issues2
            newRow.ISBATCH = R1.IsBatch
            newRow.ISSELECTED = R1.IsSelected
            ' From here the fields are copied as strings without conversion. Each is still
            ' guarded, so an empty source value leaves its target column unassigned instead of
            ' storing an empty string.
            If (Not String.IsNullOrEmpty(R1.CertificationId)) Then
                newRow.CERTIFICATIONID = R1.CertificationId
            End If
            If (Not String.IsNullOrEmpty(R1.PFDTU1)) Then
                newRow.PFDTU1 = R1.PFDTU1
            End If
            If (Not String.IsNullOrEmpty(R1.FDTU1)) Then
                newRow.FDTU1 = R1.FDTU1
            End If
            If (Not String.IsNullOrEmpty(R1.LDTU1)) Then
                newRow.LDTU1 = R1.LDTU1
            End If
            If (Not String.IsNullOrEmpty(R1.FDTU2)) Then
                newRow.FDTU2 = R1.FDTU2
            End If
            If (Not String.IsNullOrEmpty(R1.LDTU2)) Then
                newRow.LDTU2 = R1.LDTU2
            End If
            If (Not String.IsNullOrEmpty(R1.FDTU3)) Then
                newRow.FDTU3 = R1.FDTU3
            End If
            If (Not String.IsNullOrEmpty(R1.LDTU3)) Then
                newRow.LDTU3 = R1.LDTU3
            End If
            If (Not String.IsNullOrEmpty(R1.FDTU4)) Then
                newRow.FDTU4 = R1.FDTU4
            End If
            If (Not String.IsNullOrEmpty(R1.LDTU4)) Then
                newRow.LDTU4 = R1.LDTU4
            End If
            If (Not String.IsNullOrEmpty(R1.SuggestedCuttoffDate)) Then
                newRow.SuggestedCuttoffDate = R1.SuggestedCuttoffDate
            End If
            If (Not String.IsNullOrEmpty(CertTermReasonDesc)) Then
                newRow.CertTermReasonDesc = CertTermReasonDesc
            End If
            ' The row is added only after every field is set.
            Me.Rows.Add(newRow)
        End Sub
    End Class

End Class
