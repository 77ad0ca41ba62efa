Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' The outcome of an EBT issuance step. ParticipantServicesAgent.ResolveEBTPendting starts from
        ''' EBTUnknownError and takes the integer the participant service returns as the code.
        ''' </summary>
        Public Enum EBTIssuanceReturnCode
            EBTUnknownError = -1
            Success = 0
            CommunicationError = 1
            DTError = 2
            UnknownError = 3
            ProcedureError = 4
            eBTSuccess = Success
            BPSSuccess = Success
            ASSIGNED = Success
            Accepted = Success
            Accepted_Day_Old = Success
            AllOK = Success
            Successful = Success
            Succeeded = Success
            BenefitsReceived = Success
            _Success = Success
            NoError = Success
            IssueEBT = Success
            SendEBTMessageExternalCardIssuanceChanged = Success
            CommError = CommunicationError
            NotConnected = CommunicationError
            NoReply = CommunicationError
            UNSPECIFIED_ERROR_CONDITION = CommunicationError
            EbtPending = CommunicationError
            BenefitErrorReceived = CommunicationError
            EstablishBenefitsNoFollowupTraining = CommunicationError
            DataError = DTError
            Rejected = DTError
            BENEFIT_ISSUANCE_FAILED = DTError
            EbtAbort = DTError
            eBTItemsNotReceived = DTError
            Accepted_Pending_Void = DTError
            Failure_Bad_Data = DTError
            DtErrorReceived = DTError
            DatabaseError = DTError
            CommerceCardSendDataFailure = DTError
            QUALATIADataError = DTError
            GeneralError = UnknownError
            OtherError = UnknownError
            CommerceCardSendSuccess = 5
            RequiresNoOtherAction = 6
            ReturnCode = 7
        End Enum

        ''' <summary>
        ''' The date and time as given, marked as neither local nor UTC, so that sending it to a web
        ''' service (as xs:dateTime) adds no time-zone offset and the other end reads the same
        ''' clock time.
        ''' </summary>
        Public Shared Function GetTimeZoneSafeDate(ByVal value As Date) As Date
            Return Date.SpecifyKind(value, DateTimeKind.Unspecified)
        End Function

        ''' <summary>
        ''' A whole number in English words with capitals, e.g. 1000000 gives "One Million" and
        ''' 2345 "Two Thousand Three Hundred Forty Five".
        ''' </summary>
        Public Shared Function ConvertNumberToWords(ByVal number As Long) As String
            Dim ones() As String = {"Zero", "One", "Two", "Three", "Four", "Five", "Six", "Seven", "Eight", "Nine", "Ten", _
                "Eleven", "Twelve", "Thirteen", "Fourteen", "Fifteen", "Sixteen", "Seventeen", "Eighteen", "Nineteen"}
            Dim tens() As String = {"", "", "Twenty", "Thirty", "Forty", "Fifty", "Sixty", "Seventy", "Eighty", "Ninety"}
            Dim scales() As String = {"", "Thousand", "Million", "Billion", "Trillion"}

            If number = 0 Then Return ones(0)
            If number < 0 Then Return "Minus " & ConvertNumberToWords(-number)

            Dim words As New List(Of String)
            Dim scale As Integer = 0
            While number > 0
                Dim group As Integer = CInt(number Mod 1000)
                If group > 0 Then
                    Dim part As New List(Of String)
                    If group >= 100 Then
                        part.Add(ones(group \ 100))
                        part.Add("Hundred")
                    End If
                    Dim rest As Integer = group Mod 100
                    If rest >= 20 Then
                        part.Add(tens(rest \ 10))
                        If rest Mod 10 > 0 Then part.Add(ones(rest Mod 10))
                    ElseIf rest > 0 Then
                        part.Add(ones(rest))
                    End If
                    If scales(scale).Length > 0 Then part.Add(scales(scale))
                    words.InsertRange(0, part)
                End If
                number \= 1000
                scale += 1
            End While

            Return String.Join(" ", words.ToArray())
        End Function

        ''' <summary>
        ''' A participant search failed: the failure goes back to the caller as it was raised (a
        ''' BusinessObjectException with the search's broken rules, or the underlying error), with
        ''' its original stack trace.
        ''' </summary>
        Public Shared Sub HandleSearchException(ByVal ex As Exception)
            Rethrow(ex)
        End Sub

    End Class

End Namespace
