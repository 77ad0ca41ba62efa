' MonthEndRunner: a plain stand-in of the state's batch server program, in so far as it runs the month end that
' ScheduleJobAdmin (039) schedules through 041 BatchProcessManager.SaveScheduledJobControl("MONTHEND", True, ...).
' Every 10 seconds, when the month end is scheduled and not already running, it runs the month-end classes of 041
' whose state business rule (053 BusinessRules.CanInclude...) is on and names the class, in the rules' order, logging
' each step through the manager, then takes the month end off the schedule and records the run's status (the status
' table keeps one row a process: the manager's DeleteScheduledJobStatus clears it, of every process, at the start).
' End of day and the other scheduled jobs are not run here.

Imports System.Threading
Imports WIC.BatchProcess
Imports WIC.LocalCache

Namespace Global.WicServicesStandIn

    Module MonthEndRunner

        Private Const ProcessId As String = "MONTHEND"
        Private mTimer As Timer

        ''' <summary>The month-end classes, each with the rule that switches it on, in the order the rules are declared.</summary>
        Private ReadOnly Steps() As Tuple(Of String, Func(Of Boolean), Action) = {
            Tuple.Create(Of String, Func(Of Boolean), Action)("Caseload Unduplicated", AddressOf BusinessRules.CanIncludeCaseloadUnduplicatedTables, Sub() Call New CaseloadUnduplicated().StartProcess()),
            Tuple.Create(Of String, Func(Of Boolean), Action)("Dual Enrollment", AddressOf BusinessRules.CanIncludeDualEnrollmentTables, Sub() Call New DualEnrollment().StartProcess()),
            Tuple.Create(Of String, Func(Of Boolean), Action)("Participant Formula", AddressOf BusinessRules.CanIncludeParticipantFormula, Sub() Call New ParticipantFormula().StartProcess()),
            Tuple.Create(Of String, Func(Of Boolean), Action)("Redemption Reconciliation", AddressOf BusinessRules.CanIncludeRedemptionTables, Sub() Call New RedemptionReconciliation().StartProcess()),
            Tuple.Create(Of String, Func(Of Boolean), Action)("Caseload Projection", AddressOf BusinessRules.CanIncludeCaseloadProjection, Sub() Call New CaseloadProjection().StartProcess())}

        Public Sub Start()
            mTimer = New Timer(AddressOf Tick, Nothing, 10000, Timeout.Infinite)
        End Sub

        Private Sub Tick(ByVal state As Object)
            Try
                Thread.CurrentPrincipal = New Security.Principal.GenericPrincipal(New Security.Principal.GenericIdentity("batchuser"), Nothing)
                Dim manager As New BatchProcessManager()
                If manager.HasProcessScheduled(ProcessId) AndAlso Not manager.IsProcessAlreadyRunning(ProcessId) Then RunMonthEnd(manager)
            Catch ex As Exception
                Program.Log("month end: " & ex.Message)
            Finally
                mTimer.Change(10000, Timeout.Infinite)
            End Try
        End Sub

        Private Sub RunMonthEnd(ByVal manager As BatchProcessManager)
            Dim started As DateTime = manager.GetCurrentDBDateTime()
            Dim failed As Boolean = False
            manager.UpdateProcessStatus(ProcessId, False)
            manager.DeleteScheduledJobStatus()
            manager.SaveBatchProcessLogMessage("Month End started.", ProcessId)
            Try
                For Each [step] In Steps
                    If Not [step].Item2.Invoke() Then Continue For
                    manager.SaveBatchProcessLogMessage([step].Item1 & " started.", ProcessId)
                    Try
                        [step].Item3.Invoke()
                        manager.SaveBatchProcessLogMessage([step].Item1 & " ended.", ProcessId)
                    Catch ex As Exception
                        failed = True
                        manager.SaveBatchProcessLogMessage([step].Item1 & " failed: " & ex.Message, ProcessId)
                    End Try
                Next
            Finally
                manager.SaveScheduledJobControl(ProcessId, False, False)
                manager.UpdateProcessStatus(ProcessId, True)
                manager.SaveScheduledJobStatus(ProcessId, started, If(failed, 9, 0))
                manager.SaveBatchProcessLogMessage(If(failed, "Month End ended with errors.", "Month End completed."), ProcessId)
            End Try
        End Sub

    End Module

End Namespace
