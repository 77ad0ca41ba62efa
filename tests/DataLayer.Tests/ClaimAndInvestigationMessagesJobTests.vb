' Checks the messages two vendor windows raise when their checks fail: a claim with nothing
' selected, and an investigation whose analysis range ends after today. Each window's non-public
' check method is run by reflection, and the broken-rule messages of the exception it throws are
' collected. An empty array means the check passed.
Imports System.Reflection

''' <summary>VF2 Event Log: the messages of a Claim's OK with nothing selected (064 frmClaim) and of a Compliance
''' Investigation's Run Analysis over a range ending after today (064 frmHiRisk_InitiateComplianceInvestigation).</summary>
Public Class ClaimAndInvestigationMessagesJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    ''' <summary>
    ''' xUnit builds the class once per test, so the fixture's online session is set before any
    ''' window is created.
    ''' </summary>
    Public Sub New(services As WebServicesStandIn)
        services.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    Private Shared Function Messages(form As System.Windows.Forms.Form, check As String) As String()
        Try
            ' Reflection wraps whatever the invoked method throws in TargetInvocationException.
            ' The name must be a non-public instance method that takes no arguments, because
            ' Invoke passes Nothing.
            form.GetType().GetMethod(check, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, Nothing)
            Return {}
        Catch ex As TargetInvocationException
            ' The cast expects the inner exception to be the business-object exception; any other
            ' type makes CType throw instead of returning messages.
            Return CType(ex.InnerException, DRALENIA.BPDS.BusinessObjectException).BrokenRules.Cast(Of DRALENIA.BPDS.Rule)().Select(Function(r) r.Message).ToArray()
        End Try
    End Function

    <Fact>
    Public Sub AnEmptySelectionAndAnAnalysisEndAfterTodayAreToldAsSuch()
        Using claim As New WIC.Windows.Vendor.frmClaim(Nothing, Nothing)
            Dim told As String() = Messages(claim, "ValidateForm")
            Assert.Contains("A value must be selected for Staff Member.", told)
            Assert.Contains("A value must be selected for Reason.", told)
        End Using
        Using investigation As New WIC.Windows.Vendor.frmHiRisk_InitiateComplianceInvestigation("101")
            ' The start date is two months back and the end date nine months ahead, so only the
            ' end date lies after today and exactly one message is expected.
            Dim dates As New Dictionary(Of String, Date) From {{"uccInitiatedDate", Today}, {"uccStartDate", Today.AddMonths(-2)}, {"uccEndDate", Today.AddMonths(9)}}
            For Each box As KeyValuePair(Of String, Date) In dates
                CType(investigation.Controls.Find(box.Key, True).Single(), WIC.Windows.Common.CalendarControl).Value = box.Value
            Next
            Assert.Equal({"The To date cannot be later than today."}, Messages(investigation, "VerifyAnalysisDates"))
        End Using
    End Sub

End Class
