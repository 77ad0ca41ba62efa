Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' Why an EBT benefit message is sent, and why a household is left pending. The numeric value
        ''' is what EBTPENDING_HOUSEHOLDS.ERRORCODE holds (the issuance keeps Convert.ToInt32(mode) as
        ''' its text), and EBTIssuance.IsHouseholdPendingBy... reads it back: the account messages
        ''' come back as themselves, any other code as Other, no pending row as NotPending (0, which
        ''' callers test with "&lt;&gt; 0"). Code 7 is the pending void that the void resolution
        ''' deletes. Issued is 2 (frmChecksIssuance). The names the participant folder locks by are
        ''' given the value of the pending state they stand for. A caller's mode has the value of the
        ''' frmEBTIssuance.SetUp case that takes the data it supplies: aggregated rows (Issued,
        ''' OnSiteIssuance, AddReplaceSet, IssueFullBenefits) or an IssuanceList (the others).
        ''' </summary>
        Public Enum EBTBenefitMessageMode
            None = 0
            AddAccount = 1
            Issued = 2
            CloseAccount = 3
            TransferAccount = 4
            Verification = 5
            UpdateAccount = 6
            Void_Reissue = 7
            Other = 8
            OnSiteIssuance = ElectronicRedemptionOffset
            IssueFullBenefits = ReceiptSubsequent
            IssueFoodIssuanceItems = Subsequent
            AddReplaceSet = ReceiptSubsequent
            Subsequent = 13
            ReceiptSubsequent = Issued
            ElectronicRedemptionOffset = 15
            HouseholdMove = 16
            Offline = 17
            ComplianceBuy = 18
            Replacement = Subsequent
            Re_Issuance = Subsequent
            FoodPrescriptionActivityAdjust = Subsequent

            NotPending = None
            Void = Void_Reissue
            AddPendingIssuanceFromFolder = Other
            Compliance = ComplianceBuy
        End Enum

        ''' <summary>
        ''' A value as a quoted T-SQL literal with its single quotes doubled, e.g. O'Neil gives
        ''' 'O''Neil'; Nothing and DBNull give NULL. trimValue trims the text first.
        ''' </summary>
        Public Shared Function SQLFormat(ByVal value As Object, Optional ByVal trimValue As Boolean = False) As String
            If value Is Nothing OrElse value Is System.DBNull.Value Then
                Return "NULL"
            End If
            Dim text As String = CStr(value)
            If trimValue Then text = text.Trim
            Return "'" & text.Replace("'", "''") & "'"
        End Function

        ''' <summary>
        ''' A Y/N (or 1/0, True/False) flag as a Boolean: Y, YES, T, TRUE and 1 give True, any other
        ''' value, blank or Nothing gives False. Case and surrounding spaces are ignored.
        ''' </summary>
        Public Shared Function ConvertStringToBoolean(ByVal flagYesNo As String) As Boolean
            If flagYesNo Is Nothing Then Return False
            Select Case flagYesNo.Trim.ToUpper
                Case "Y", "YES", "T", "TRUE", "1"
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' A person's name for display, "First Middle Last", leaving out the parts that are blank
        ''' or Nothing, e.g. ("Ann", "", "Lee") gives "Ann Lee".
        ''' </summary>
        Public Shared Function FormatPersonName(ByVal firstName As String, ByVal middleName As String, ByVal lastName As String) As String
            Dim parts As New List(Of String)
            For Each part As String In New String() {firstName, middleName, lastName}
                If part IsNot Nothing AndAlso part.Trim.Length > 0 Then parts.Add(part.Trim)
            Next
            Return String.Join(" ", parts.ToArray)
        End Function

        ''' <summary>
        ''' A participant's name as "First MI Last" (see FormatPersonName), e.g. ("Ann", "B", "Lee")
        ''' gives "Ann B Lee".
        ''' </summary>
        Public Shared Function BuildParticipantName(ByVal firstName As String, ByVal middleInitial As String, ByVal lastName As String) As String
            Return FormatPersonName(firstName, middleInitial, lastName)
        End Function

    End Class

End Namespace
