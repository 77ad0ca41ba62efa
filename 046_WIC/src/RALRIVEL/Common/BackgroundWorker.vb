' Runs a fixed six-stage pipeline (before, retrieve and after data, then before, process and after
' processing) on the worker thread, or on the caller's thread through RunWorker, raising one event
' per stage instead of DoWork. OnDoWork stores the DoWorkEventArgs so that CancelAsync can hand
' the same object to CancelWork handlers. Every stage is skipped once CancellationPending or
' e.Cancel is set. Exceptions from handlers and from most public calls are caught and reported
' through ExceptionOccured, unless a cancellation is pending. The base class's private running
' flag is written by reflection, both to mark synchronous runs busy and to clear IsBusy as soon as
' the work ends.
Imports System.Reflection
Imports System.ComponentModel
Imports DRALENIA.BPDS.Base
Imports System.Runtime.InteropServices
Namespace WIC.Common
	''' <summary>
	''' An implementation of Async-Await pattern using the BackgroundWorker
	''' </summary>
	Public Class BackgroundWorker
		Inherits System.ComponentModel.BackgroundWorker

		Public Delegate Sub AfterProcessDataEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
		Public Delegate Sub AfterRetrieveDataEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
		Public Delegate Sub BeforeProcessDataEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
		Public Delegate Sub BeforeRetrieveDataEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
		Public Delegate Sub CancelWorkEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
		Public Delegate Sub ExceptionOccuredEventHandler(ByVal sender As Object, ByVal ex As Exception)
		Public Delegate Sub ProcessDataEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
		Public Delegate Sub RetrieveDataEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
		Public Delegate Sub RunWorkerCancelledEventHandler()

		Public Event BeforeRetrieveData As BeforeRetrieveDataEventHandler
		Public Event RetrieveData As RetrieveDataEventHandler
		Public Event AfterRetrieveData As AfterRetrieveDataEventHandler
		Public Event BeforeProcessData As BeforeProcessDataEventHandler
		Public Event ProcessData As ProcessDataEventHandler
		Public Event AfterProcessData As AfterProcessDataEventHandler

		Public Event CancelWork As CancelWorkEventHandler
		Public Event RunWorkerCancelled As RunWorkerCancelledEventHandler
		Public Event ExceptionOccured As ExceptionOccuredEventHandler

		''' <summary>
		''' Holds the args of the current or latest run, and stays Nothing until OnDoWork first
		''' runs, so a CancelWork handler may receive Nothing.
		''' </summary>
		Private mDoWorkEventArgs As System.ComponentModel.DoWorkEventArgs

		Public Sub New()
			' Cancellation must stay enabled, because CancelAsync and the cleanup in OnDoWork both
			' reach the base CancelAsync, which throws InvalidOperationException when
			' WorkerSupportsCancellation is False.
			Me.WorkerReportsProgress = True
			Me.WorkerSupportsCancellation = True
		End Sub

		''' <summary>
		''' This shadows rather than overrides the base method, so a caller holding this object as
		''' System.ComponentModel.BackgroundWorker reaches the base CancelAsync and raises no
		''' CancelWork. Once CancellationPending is set, further calls do nothing.
		''' </summary>
		Public Overridable Shadows Sub CancelAsync()
			Try
				If IsBusy AndAlso WorkerSupportsCancellation AndAlso Not CancellationPending Then
					MyBase.CancelAsync()
					RaiseEvent CancelWork(Me, mDoWorkEventArgs)
					' If a CancelWork handler sets Cancel on the stored args, IsBusy is cleared at
					' once instead of when OnDoWork finishes.
					If (mDoWorkEventArgs IsNot Nothing) AndAlso (mDoWorkEventArgs.Cancel) Then
						SignalWorkComplete()
					End If
				End If
			Catch ex As Exception
				' An exception thrown by a CancelWork handler arrives after the base CancelAsync
				' has set CancellationPending, so HandleException drops it.
				Me.HandleException(ex)
			End Try
		End Sub

		Protected Overridable Sub HandleException(ByVal ex As Exception)
			' Exceptions raised while a cancellation is pending are discarded without an event; an
			' override that calls MyBase keeps this rule.
			If CancellationPending Then Exit Sub
			RaiseEvent ExceptionOccured(Me, ex)
		End Sub


		''' <summary>
		''' Kills every process that the Utilities lookup returns for the name. Process.Kill throws
		''' if a process has already exited, and that exception goes to the caller.
		''' </summary>
		Protected Sub KillProcess(ByVal sProcessName As String)
			Dim myProcess() As System.Diagnostics.Process

			'Use the get processes by name to get all instace of the program you want to close
			myProcess = WIC.Common.Utilities.GetProcessesByName(sProcessName)
            Dim x As Process
            For Each x In myProcess
                x.Kill()
            Next
		End Sub


		Protected Sub KillProcess(ByVal hInstance As Integer)
			Dim myProcess As Process

			'Use the process IDs to kill
			myProcess = System.Diagnostics.Process.GetProcessById(hInstance)
			If (Not myProcess Is Nothing) Then
				myProcess.Kill()
			End If
		End Sub

        Private Declare Function PostMessage Lib "user32" Alias "PostMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

        Protected Sub KillWindow(ByVal hWnd As Integer)
            ' PostMessage only queues message &H12, with zero parameters, to the window and
            ' returns without waiting for it to be handled.
            PostMessage(hWnd, &H12, 0, 0)
        End Sub

		''' <summary>
		''' MyBase.OnDoWork is never called, so handlers attached to DoWork do not run; the work
		''' happens only in the six stage events, in the order below.
		''' </summary>
		Protected Overrides Sub OnDoWork(ByVal e As System.ComponentModel.DoWorkEventArgs)
			Try
				mDoWorkEventArgs = e
				If Not Me.CancellationPending Then
					If Not e.Cancel Then
						Me.OnBeforeRetrieveData(e)
					End If
				End If

				If Not Me.CancellationPending Then
					If Not e.Cancel Then
						Me.OnRetrieveData(e)
					End If
				End If

				If Not Me.CancellationPending Then
					If Not e.Cancel Then
						Me.OnAfterRetrieveData(e)
					End If
				End If

				If Not Me.CancellationPending Then
					If Not e.Cancel Then
						Me.OnBeforeProcessData(e)
					End If
				End If

				If Not Me.CancellationPending Then
					If Not e.Cancel Then
						Me.OnProcessData(e)
					End If
				End If

				If Not Me.CancellationPending Then
					If Not e.Cancel Then
						Me.OnAfterProcessData(e)
					End If
				End If
			Catch ex As Exception
				' Marking the args cancelled makes the Finally block request cancellation, and the
				' base class then reports the run as cancelled rather than passing the exception
				' on as an error.
				e.Cancel = True
				Me.HandleException(ex)
			Finally
				If e.Cancel Then
					' This calls this class's CancelAsync, which raises CancelWork and sets
					' CancellationPending only while IsBusy is true. On an asynchronous run that
					' makes OnRunWorkerCompleted return early.
					Me.CancelAsync()
				End If
				' IsBusy is cleared before the base class posts the completion, so completion
				' handlers see the worker idle and can start it again.
				SignalWorkComplete()
			End Try
		End Sub

		''' <summary>
		''' Sets the base class's private running flag to False; if neither field name is found,
		''' IsBusy is left unchanged.
		''' </summary>
		Private Sub SignalWorkComplete()
			' The IsRunning flag is protected so we need to jump through a few hoops
			Dim f As System.Reflection.FieldInfo = GetType(System.ComponentModel.BackgroundWorker).GetField("isRunning", BindingFlags.Instance Or BindingFlags.IgnoreCase Or BindingFlags.SetField Or BindingFlags.NonPublic)
			' Mono's BackgroundWorker names the field _isRunning.
			If f Is Nothing Then f = GetType(System.ComponentModel.BackgroundWorker).GetField("_isRunning", BindingFlags.Instance Or BindingFlags.NonPublic)
			' Set IsRunning to false so consumers who are watching get the right
			' value and the dispose call will work
			If f IsNot Nothing Then
				f.SetValue(Me, False)
			End If
		End Sub

		''' <summary>
		''' Each stage method keeps the same contract. It returns at once if already cancelled, then
		''' raises its event. A cancellation requested during the handler becomes e.Cancel = True,
		''' so the next stages and OnDoWork's cleanup see it. An exception from the handler also
		''' sets e.Cancel.
		''' </summary>
		Protected Overridable Sub OnBeforeRetrieveData(ByVal e As System.ComponentModel.DoWorkEventArgs)
			Try
				If Me.CancellationPending Then Exit Sub
				If e.Cancel Then Exit Sub
				RaiseEvent BeforeRetrieveData(Me, e)
				If Me.CancellationPending Then
					e.Cancel = True
				End If
			Catch ex As Exception
				e.Cancel = True
				Me.HandleException(ex)
			End Try
		End Sub


		''' <summary>
		''' Follows the same contract as OnBeforeRetrieveData, for the RetrieveData stage.
		''' </summary>
		Protected Overridable Sub OnRetrieveData(ByVal e As System.ComponentModel.DoWorkEventArgs)
			Try
				If Me.CancellationPending Then Exit Sub
				If e.Cancel Then Exit Sub
				RaiseEvent RetrieveData(Me, e)
				If Me.CancellationPending Then
					e.Cancel = True
				End If
			Catch ex As Exception
				e.Cancel = True
				Me.HandleException(ex)
			End Try
		End Sub


		Protected Overridable Sub OnAfterRetrieveData(ByVal e As System.ComponentModel.DoWorkEventArgs)
			Try
				If Me.CancellationPending Then Exit Sub
				If e.Cancel Then Exit Sub
				RaiseEvent AfterRetrieveData(Me, e)
				If Me.CancellationPending Then
					e.Cancel = True
				End If
			Catch ex As Exception
				e.Cancel = True
				Me.HandleException(ex)
			End Try
		End Sub

		Protected Overridable Sub OnBeforeProcessData(ByVal e As System.ComponentModel.DoWorkEventArgs)
			Try
				If Me.CancellationPending Then Exit Sub
				If e.Cancel Then Exit Sub
				RaiseEvent BeforeProcessData(Me, e)
				If Me.CancellationPending Then
					e.Cancel = True
				End If
			Catch ex As Exception
				e.Cancel = True
				Me.HandleException(ex)
			End Try
		End Sub

		''' <summary>
		''' Follows the same contract as OnBeforeRetrieveData; a cancel requested here still stops
		''' AfterProcessData.
		''' </summary>
		Protected Overridable Sub OnProcessData(ByVal e As System.ComponentModel.DoWorkEventArgs)
			Try
				If Me.CancellationPending Then Exit Sub
				If e.Cancel Then Exit Sub
				RaiseEvent ProcessData(Me, e)
				If Me.CancellationPending Then
					e.Cancel = True
				End If
			Catch ex As Exception
				e.Cancel = True
				Me.HandleException(ex)
			End Try
		End Sub

		Protected Overridable Sub OnAfterProcessData(ByVal e As System.ComponentModel.DoWorkEventArgs)
			Try
				If Me.CancellationPending Then Exit Sub
				If e.Cancel Then Exit Sub
				RaiseEvent AfterProcessData(Me, e)
				If Me.CancellationPending Then
					e.Cancel = True
				End If
			Catch ex As Exception
				e.Cancel = True
				Me.HandleException(ex)
			End Try
		End Sub

		Protected Overrides Sub OnProgressChanged(ByVal e As ProgressChangedEventArgs)
			Try
				' Progress reports that arrive after cancellation was requested are dropped,
				' including those queued before the request.
				If Me.CancellationPending Then Exit Sub
				MyBase.OnProgressChanged(e)
			Catch ex As Exception
				Me.HandleException(ex)
			End Try
		End Sub

		Protected Overrides Sub OnRunWorkerCompleted(ByVal e As RunWorkerCompletedEventArgs)
			Try
				' When CancellationPending is set, neither RunWorkerCancelled nor
				' RunWorkerCompleted is raised. Otherwise a run whose e.Cancel was set raises
				' RunWorkerCancelled first and then the normal completion.
				If Me.CancellationPending Then Exit Sub
				If e.Cancelled Then
					RaiseEvent RunWorkerCancelled()
					MyBase.OnRunWorkerCompleted(e)
				Else
					MyBase.OnRunWorkerCompleted(e)
				End If
			Catch ex As Exception
				Me.HandleException(ex)
			End Try
		End Sub

		''' <summary>
		''' Runs the whole pipeline on the calling thread with a Nothing argument. IsBusy is forced
		''' True for the duration, so CancelAsync works from stage handlers. RunWorkerCompleted is
		''' never raised for this path.
		''' </summary>
		Public Overridable Overloads Sub RunWorker()
			Try
				SetBusy(True)
				Dim e As New System.ComponentModel.DoWorkEventArgs(Nothing)
				OnDoWork(e)
			Finally
				' The Finally block makes sure IsBusy never stays True after a synchronous run,
				' even if OnDoWork throws.
				SetBusy(False)
			End Try
		End Sub

		''' <summary>
		''' Works like RunWorker, but stage handlers see argument as e.Argument.
		''' </summary>
		Public Overridable Overloads Sub RunWorker(ByVal argument As Object)
			Try
				SetBusy(True)
				Dim e As New System.ComponentModel.DoWorkEventArgs(argument)
				OnDoWork(e)
			Finally
				SetBusy(False)
			End Try
		End Sub

		Public Overridable Overloads Sub RunWorkerAsync()
			Try
				' While a cancelled run is still busy, the call is ignored without error.
				If Not (IsBusy AndAlso CancellationPending) Then
					' If the worker is busy without a pending cancel, the base throws
					' InvalidOperationException, which goes to ExceptionOccured instead of to the
					' caller.
					MyBase.RunWorkerAsync()
				End If
			Catch ex As Exception
				Me.HandleException(ex)
			End Try
		End Sub

		Public Overridable Overloads Sub RunWorkerAsync(ByVal argument As Object)
			Try
				If Not (IsBusy AndAlso CancellationPending) Then
					MyBase.RunWorkerAsync(argument)
				End If
			Catch ex As Exception
				Me.HandleException(ex)
			End Try
		End Sub

		Protected Overridable Sub SetBusy(ByVal Value As Boolean)
			' The IsRunning flag is protected so we need to jump through a few hoops
			Dim f As System.Reflection.FieldInfo = GetType(System.ComponentModel.BackgroundWorker).GetField("isRunning", BindingFlags.Instance Or BindingFlags.NonPublic)
			' Mono's BackgroundWorker names the field _isRunning.
			If f Is Nothing Then f = GetType(System.ComponentModel.BackgroundWorker).GetField("_isRunning", BindingFlags.Instance Or BindingFlags.NonPublic)
			If f IsNot Nothing Then
				' Writes the base class's private running flag, which backs IsBusy; if neither
				' field name is found, nothing changes.
				f.SetValue(Me, Value)
			End If
		End Sub
	End Class
End Namespace
