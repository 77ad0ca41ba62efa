' Extends a typed data table and its row class with helpers that load rows from a database reader,
' find a row by StateWicId and copy one row onto another. AddRow turns the current record of an
' open SqlDataReader into a new row and appends it, reading fewer columns when PreProcess is True.
' GetRow then finds a loaded row with a linear scan of the same Rows collection, which is the only
' state these two share. The row class has two copy methods, CopyFrom and CopyFromSkipNull, that
' overwrite this row from another. They differ in which fields they carry and in whether a null in
' the source stays null or becomes Nothing or an empty string.
Partial Class ds_uspGetParticipantsForBatch

    Partial Class dtGetParticipantsForBatchDataTable
        ''' <summary>
        ''' Scans the rows in their current order and returns the first whose StateWicId equals the
        ''' argument, or Nothing when none matches or the table is empty. With duplicate IDs, later
        ''' rows are never reached. A lookup may walk the whole table, so many lookups over a large
        ''' table cost time in proportion to rows times lookups.
        ''' </summary>
        Public Function GetRow(ByVal StateWicID As String) As dtGetParticipantsForBatchRow
            For Each Rw As dtGetParticipantsForBatchRow In Me
                ' The Visual Basic String = operator follows the project's Option Compare setting;
                ' under the default binary compare "abc" and "ABC" do not match.
                If Rw.StateWicId = StateWicID Then
                    Return Rw
                End If
            Next
            ' A miss is reported by returning Nothing rather than by an exception, so callers must
            ' test the result before using it.
            Return Nothing
        End Function

        ''' <summary>
        ''' Builds one row from the reader's current record and appends it to this table. The caller
        ''' must already have called Read on Dr and got True, because the indexer reads the current
        ''' record. When PreProcess is True, the ISSUES2, PFDTU1, FDTU/LDTU 1 to 4 and
        ''' SuggestedCuttoffDate columns are never read, so the query need not return them.
        ''' </summary>
        Public Sub AddRow(ByVal Dr As System.Data.SqlClient.SqlDataReader, ByVal PreProcess As Boolean)
            ' The new row stays detached until Rows.Add at the end, so if any column lookup or
            ' cast throws midway, nothing is added to the table.
            Dim Rw As dtGetParticipantsForBatchRow = NewdtGetParticipantsForBatchRow()

            'required fields

            If Not IsDBNull(Dr("STATEWICID")) Then
                Rw.StateWicId = CType(Dr("STATEWICID"), String)
            End If


            If Not IsDBNull(Dr("HOUSEHOLDID")) Then
                Rw.HouseHoldId = CType(Dr("HOUSEHOLDID"), String)
            End If


            If Not IsDBNull(Dr("LASTNAME")) Then
                Rw.LastName = CType(Dr("LASTNAME"), String)
            End If

            If Not IsDBNull(Dr("FIRSTNAME")) Then
                Rw.FirstName = CType(Dr("FIRSTNAME"), String)
            End If

            If Not IsDBNull(Dr("MIDDLEINITIAL")) Then
                Rw.MiddleInitial = CType(Dr("MIDDLEINITIAL"), String)
            End If

            If Not IsDBNull(Dr("CERTENDDATE")) Then
                Rw.CertEndDate = CType(Dr("CERTENDDATE"), String)
            End If

            If Not IsDBNull(Dr("IssuanceFrequency")) Then
                Rw.IssuanceFrequency = CType(Dr("IssuanceFrequency"), String)
            End If

            If Not IsDBNull(Dr("CERTSTARTDATE")) Then
                Rw.CertStartDate = CType(Dr("CERTSTARTDATE"), String)
            End If

            If Not IsDBNull(Dr("CLINICID")) Then
                Rw.ClinicId = CType(Dr("CLINICID"), String)
            End If

            If Not IsDBNull(Dr("AGENCYID")) Then
                Rw.AgencyId = CType(Dr("AGENCYID"), String)
            End If

            ' IsSelected does not come from the reader; each newly added row starts unselected,
            ' whatever the query returned.
            Rw.IsSelected = False

            ' CertificationId is the only field here converted to Decimal rather than String, so
            ' the database value must be numeric or convertible to a number, or CType throws
            ' InvalidCastException.
            If Not IsDBNull(Dr("CERTIFICATIONID")) Then
                Rw.CertificationId = CType(Dr("CERTIFICATIONID"), Decimal)
            End If

            'Not required
            If Not IsDBNull(Dr("CITY")) Then
                Rw.City = CType(Dr("CITY"), String)
            End If

            If Not IsDBNull(Dr("CLINIC")) Then
                Rw.Clinic = CType(Dr("CLINIC"), String)
            End If

            If Not IsDBNull(Dr("DOB")) Then
                Rw.DOB = CType(Dr("DOB"), String)
            End If


            If Not IsDBNull(Dr("LASTLDTU")) Then
                Rw.LastLdtu = CType(Dr("LASTLDTU"), String)
            End If


            If Not IsDBNull(Dr("CATEGORY")) Then
                Rw.Category = CType(Dr("CATEGORY"), String)
            End If

            If Not IsDBNull(Dr("MIDCERTDUEDATE")) Then
                Rw.MidCertDueDate = CType(Dr("MIDCERTDUEDATE"), String)
            End If

            If Not IsDBNull(Dr("LASTNUTEDU")) Then
                Rw.LastNutEdu = CType(Dr("LASTNUTEDU"), String)
            End If

            If Not IsDBNull(Dr("LASTANTHROP")) Then
                Rw.LastAnthrop = CType(Dr("LASTANTHROP"), String)
            End If

            If Not IsDBNull(Dr("LASTBLOODWORK")) Then
                Rw.LastBloodWork = CType(Dr("LASTBLOODWORK"), String)
            End If

            If Not IsDBNull(Dr("READY")) Then
                Rw.Ready = CType(Dr("READY"), String)
            End If

            If Not IsDBNull(Dr("ISSUES")) Then
                Rw.Issues = CType(Dr("ISSUES"), String)
            End If

            If Not IsDBNull(Dr("CERTTERMREASON")) Then
                Rw.CertTermReason = CType(Dr("CERTTERMREASON"), String)
            End If

            If Not IsDBNull(Dr("ISTERMED")) Then
                Rw.IsTermed = CType(Dr("ISTERMED"), String)
            End If

            If Not IsDBNull(Dr("ISBATCH")) Then
                Rw.IsBatch = CType(Dr("ISBATCH"), String)
            End If

            ' These columns are read only when PreProcess is False, so a row built in pre-process
            ' mode keeps default values for Issues2, the DTU fields and SuggestedCuttoffDate.
            If Not PreProcess Then
                If Not IsDBNull(Dr("ISSUES2")) Then
                    Rw.Issues2 = CType(Dr("ISSUES2"), String)
                End If


                If Not IsDBNull(Dr("PFDTU1")) Then
                    Rw.PFDTU1 = CType(Dr("PFDTU1"), String)
                End If

                If Not IsDBNull(Dr("FDTU1")) Then
                    Rw.FDTU1 = CType(Dr("FDTU1"), String)
                End If

                If Not IsDBNull(Dr("LDTU1")) Then
                    Rw.LDTU1 = CType(Dr("LDTU1"), String)
                End If

                If Not IsDBNull(Dr("FDTU2")) Then
                    Rw.FDTU2 = CType(Dr("FDTU2"), String)
                End If

                If Not IsDBNull(Dr("LDTU2")) Then
                    Rw.LDTU2 = CType(Dr("LDTU2"), String)
                End If

                If Not IsDBNull(Dr("FDTU3")) Then
                    Rw.FDTU3 = CType(Dr("FDTU3"), String)
                End If

                If Not IsDBNull(Dr("LDTU3")) Then
                    Rw.LDTU3 = CType(Dr("LDTU3"), String)
                End If

                If Not IsDBNull(Dr("FDTU4")) Then
                    Rw.FDTU4 = CType(Dr("FDTU4"), String)
                End If

                If Not IsDBNull(Dr("LDTU4")) Then
                    Rw.LDTU4 = CType(Dr("LDTU4"), String)
                End If
                If Not IsDBNull(Dr("SuggestedCuttoffDate")) Then
                    Rw.SuggestedCuttoffDate = CType(Dr("SuggestedCuttoffDate"), String)
                End If

            End If

            ' Rows are appended in reader order, which is also the order GetRow searches, so for a
            ' duplicated StateWicId the earliest record read wins.
            Rows.Add(Rw)
        End Sub

        Private Sub dtGetParticipantsForBatchDataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.FDTU2Column.ColumnName) Then
            End If

        End Sub

    End Class

    Partial Class dtGetParticipantsForBatchRow
        ''' <summary>
        ''' Copies R2's values onto this row field by field. For most nullable fields it reproduces
        ''' R2's null state with the matching Set…Null call, so a null in R2 becomes a null here
        ''' rather than an empty value. CertificationId and IsSelected are not assigned, so they
        ''' keep whatever this row already held.
        ''' </summary>
        Public Sub CopyFrom(ByVal R2 As dtGetParticipantsForBatchRow)

            ' These two keys are assigned directly, without the Is…Null test used for the fields
            ' that follow.
            StateWicId = R2.StateWicId
            HouseHoldId = R2.HouseHoldId
            If R2.IsLastNameNull = True Then
                Me.SetLastNameNull()
            Else
                LastName = R2.LastName
            End If
            If R2.IsFirstNameNull = True Then
                Me.SetFirstNameNull()
            Else
                FirstName = R2.FirstName
            End If
            If R2.IsMiddleInitialNull = True Then
                Me.SetMiddleInitialNull()
            Else
                MiddleInitial = R2.MiddleInitial
            End If
            If R2.IsCityNull = True Then
                Me.SetCityNull()
            Else
                City = R2.City
            End If
            If R2.IsClinicNull = True Then
                Me.SetClinicNull()
            Else
                Clinic = R2.Clinic
            End If
            If R2.IsDOBNull = True Then
                Me.SetDOBNull()
            Else
                DOB = R2.DOB
            End If
            If R2.IsLastLdtuNull = True Then
                Me.SetLastLdtuNull()
            Else
                LastLdtu = R2.LastLdtu
            End If
            If R2.IsCategoryNull = True Then
                Me.SetCategoryNull()
            Else
                Category = R2.Category
            End If
            If R2.IsCertEndDateNull = True Then
                Me.SetCertEndDateNull()
            Else
                CertEndDate = R2.CertEndDate
            End If
            If R2.IsMidCertDueDateNull = True Then
                Me.SetMidCertDueDateNull()
            Else
                MidCertDueDate = R2.MidCertDueDate
            End If
            If R2.IsIssuanceFrequencyNull = True Then
                Me.SetIssuanceFrequencyNull()
            Else
                IssuanceFrequency = R2.IssuanceFrequency
            End If
            If R2.IsLastNutEduNull = True Then
                Me.SetLastNutEduNull()
            Else
                LastNutEdu = R2.LastNutEdu
            End If
            If R2.IsLastAnthropNull = True Then
                Me.SetLastAnthropNull()
            Else
                LastAnthrop = R2.LastAnthrop
            End If
            If R2.IsLastBloodWorkNull = True Then
                Me.SetLastBloodWorkNull()
            Else
                LastBloodWork = R2.LastBloodWork
            End If
            If R2.IsReadyNull = True Then
                Me.SetReadyNull()
            Else
                Ready = R2.Ready
            End If
            If R2.IsIssuesNull = True Then
                Me.SetIssuesNull()
            Else
                Issues = R2.Issues
            End If
            If R2.IsCertStartDateNull = True Then
                Me.SetCertStartDateNull()
            Else
                CertStartDate = R2.CertStartDate
            End If
            If R2.IsClinicIdNull = True Then
                Me.SetClinicIdNull()
            Else
                ClinicId = R2.ClinicId
            End If
            If R2.IsAgencyIdNull = True Then
                Me.SetAgencyIdNull()
            Else
                AgencyId = R2.AgencyId
            End If
            If R2.IsCertTermReasonNull = True Then
                Me.SetCertTermReasonNull()
            Else
                CertTermReason = R2.CertTermReason
            End If
            If R2.IsIsTermedNull = True Then
                Me.SetIsTermedNull()
            Else
                IsTermed = R2.IsTermed
            End If
            If R2.IsIssues2Null = True Then
                Me.SetIssues2Null()
            Else
                Issues2 = R2.Issues2
            End If
            If R2.IsIsBatchNull = True Then
                Me.SetIsBatchNull()
            Else
                IsBatch = R2.IsBatch
            End If
            ' The DTU fields and SuggestedCuttoffDate are assigned directly with no null test.
            ' They are the same fields AddRow fills only when PreProcess is False.
            PFDTU1 = R2.PFDTU1
            FDTU1 = R2.FDTU1
            LDTU1 = R2.LDTU1
            FDTU2 = R2.FDTU2
            LDTU2 = R2.LDTU2
            FDTU3 = R2.FDTU3
            LDTU3 = R2.LDTU3
            FDTU4 = R2.FDTU4
            LDTU4 = R2.LDTU4
            SuggestedCuttoffDate = R2.SuggestedCuttoffDate
        End Sub

        ''' <summary>
        ''' Follows the same shape as CopyFrom but handles nulls differently and covers different
        ''' fields. For DOB, LastLdtu, CertEndDate, MidCertDueDate, LastNutEdu, LastAnthrop,
        ''' LastBloodWork and CertStartDate, a null in R2 is written as Nothing through the
        ''' property. Issues, CertTermReason and Issues2 get String.Empty, and the remaining fields
        ''' mirror the null as CopyFrom does. It copies CertificationId, which CopyFrom leaves
        ''' alone, and never touches PFDTU1, the FDTU/LDTU fields or SuggestedCuttoffDate.
        ''' </summary>
        Public Sub CopyFromSkipNull(ByVal R2 As dtGetParticipantsForBatchRow)

            ' As in CopyFrom, the two keys are copied without a null test.
            StateWicId = R2.StateWicId
            HouseHoldId = R2.HouseHoldId
            If R2.IsLastNameNull = True Then
                Me.SetLastNameNull()
            Else
                LastName = R2.LastName
            End If
            If R2.IsFirstNameNull = True Then
                Me.SetFirstNameNull()
            Else
                FirstName = R2.FirstName
            End If
            If R2.IsMiddleInitialNull = True Then
                Me.SetMiddleInitialNull()
            Else
                MiddleInitial = R2.MiddleInitial
            End If
            If R2.IsCityNull = True Then
                Me.SetCityNull()
            Else
                City = R2.City
            End If
            If R2.IsClinicNull = True Then
                Me.SetClinicNull()
            Else
                Clinic = R2.Clinic
            End If
            ' Here a null is written by assigning Nothing through the property setter instead of
            ' calling SetDOBNull; the other date fields below work the same way.
            If R2.IsDOBNull = True Then
                DOB = Nothing
            Else
                DOB = R2.DOB
            End If
            If R2.IsLastLdtuNull = True Then
                LastLdtu = Nothing
            Else
                LastLdtu = R2.LastLdtu
            End If
            If R2.IsCategoryNull = True Then
                Me.SetCategoryNull()
            Else
                Category = R2.Category
            End If
            If R2.IsCertEndDateNull = True Then
                CertEndDate = Nothing
            Else
                CertEndDate = R2.CertEndDate
            End If
            If R2.IsMidCertDueDateNull = True Then
                MidCertDueDate = Nothing
            Else
                MidCertDueDate = R2.MidCertDueDate
            End If
            If R2.IsIssuanceFrequencyNull = True Then
                Me.SetIssuanceFrequencyNull()
            Else
                IssuanceFrequency = R2.IssuanceFrequency
            End If
            If R2.IsLastNutEduNull = True Then
                LastNutEdu = Nothing
            Else
                LastNutEdu = R2.LastNutEdu
            End If
            If R2.IsLastAnthropNull = True Then
                LastAnthrop = Nothing
            Else
                LastAnthrop = R2.LastAnthrop
            End If
            If R2.IsLastBloodWorkNull = True Then
                LastBloodWork = Nothing
            Else
                LastBloodWork = R2.LastBloodWork
            End If
            If R2.IsReadyNull = True Then
                Me.SetReadyNull()
            Else
                Ready = R2.Ready
            End If
            ' After this branch IsIssuesNull is False on this row even when R2's Issues was null,
            ' so later reads get an empty string instead of a null marker. CertTermReason and
            ' Issues2 below behave the same way.
            If R2.IsIssuesNull = True Then
                Issues = String.Empty
            Else
                ' Only carriage-return plus line-feed pairs are removed, and nothing is put in
                ' their place. For example, "a" & vbCrLf & "b" becomes "ab", while a lone Chr(10)
                ' or Chr(13) stays. Issues2 is copied as it is, without this stripping.
                Issues = R2.Issues.Replace(Chr(13) & Chr(10), "")
            End If
            If R2.IsCertStartDateNull = True Then
                CertStartDate = Nothing
            Else
                CertStartDate = R2.CertStartDate
            End If
            If R2.IsClinicIdNull = True Then
                Me.SetClinicIdNull()
            Else
                ClinicId = R2.ClinicId
            End If
            If R2.IsAgencyIdNull = True Then
                Me.SetAgencyIdNull()
            Else
                AgencyId = R2.AgencyId
            End If
            If R2.IsCertTermReasonNull = True Then
                CertTermReason = String.Empty
            Else
                CertTermReason = R2.CertTermReason
            End If
            If R2.IsIsTermedNull = True Then
                Me.SetIsTermedNull()
            Else
                IsTermed = R2.IsTermed
            End If
            If R2.IsIssues2Null = True Then
                Issues2 = String.Empty
            Else
                Issues2 = R2.Issues2
            End If
            If R2.IsIsBatchNull = True Then
                Me.SetIsBatchNull()
            Else
                IsBatch = R2.IsBatch
            End If
            ' CertificationId keeps R2's null state through SetCertificationIdNull, and it is the
            ' only numeric field this method copies.
            If R2.IsCertificationIdNull = True Then
                Me.SetCertificationIdNull()
            Else
                CertificationId = R2.CertificationId
            End If
        End Sub

    End Class


End Class
