' Wraps the base background worker and re-raises its three events with this project's
' event-argument types. DoWork handlers run directly on the worker thread, and their Cancel and
' Result are copied back to the base arguments. Progress and completion handlers go through
' ProcessDelegate, which runs each subscriber on its owner's thread when that owner implements
' ISynchronizeInvoke.
#Region " BackgroundWorker Class "
<Drawing.ToolboxBitmap(GetType(VS2005.BackgroundWorker))> _
Public Class BackgroundWorker
	Inherits VS2005.BackgroundWorker

#Region " Events "
	Public Shadows Event DoWork As DoWorkEventHandler
	Public Shadows Event ProgressChanged As ProgressChangedEventHandler
	Public Shadows Event RunWorkerCompleted As RunWorkerCompletedEventHandler
#End Region

#Region " Methods "
	''' <summary>
	''' ParamArray packs the values into one array, so e.Argument is always an Object array;
	''' RunWorkerAsync(5) yields {5}.
	''' </summary>
	Public Shadows Sub RunWorkerAsync(ByVal ParamArray arguments() As Object)
		MyBase.RunWorkerAsync(arguments)
	End Sub
#End Region

#Region " Event Handlers "
	Private Sub BackgroundWorker_DoWork(ByVal sender As Object, ByVal e As VS2005.DoWorkEventArgs) Handles MyBase.DoWork
		' DoWorkEvent is the backing delegate for the shadowed event and is Nothing when no
		' handler is attached.
		If Me.DoWorkEvent Is Nothing Then Exit Sub
		Dim eVB6 As New ParticipantFolder.DoWorkEventArgs(e.Argument)
		Me.DoWorkEvent(sender, eVB6)
		e.Cancel = eVB6.Cancel
		' Result is copied only when the handler did not cancel.
		If Not e.Cancel Then e.Result = eVB6.Result
	End Sub

	Private Sub BackgroundWorker_ProgressChanged(ByVal sender As Object, ByVal e As VS2005.ProgressChangedEventArgs) Handles MyBase.ProgressChanged
		If Me.ProgressChangedEvent Is Nothing Then Exit Sub
		Me.ProcessDelegate(Me.ProgressChangedEvent, Me, New ParticipantFolder.ProgressChangedEventArgs(e.ProgressPercentage, Nothing))
	End Sub

	Private Sub BackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As VS2005.RunWorkerCompletedEventArgs) Handles MyBase.RunWorkerCompleted
		If Me.RunWorkerCompletedEvent Is Nothing Then Exit Sub
		Dim Result As Object = Nothing
		' Reading Result on the base arguments throws when the work failed or was cancelled, so
		' Result stays Nothing in those cases.
		If Not e.Cancelled AndAlso e.Error Is Nothing Then
			Result = e.Result
		End If
		Me.ProcessDelegate(Me.RunWorkerCompletedEvent, Me, New ParticipantFolder.RunWorkerCompletedEventArgs(Result, e.Error, e.Cancelled))
	End Sub
	Private Sub ProcessDelegate(ByVal delegateToProcess As System.Delegate, ByVal ParamArray args() As Object)
		If delegateToProcess Is Nothing Then Exit Sub
		' Each subscriber is invoked separately so that every target can be marshalled to its own
		' thread.
		For Each handler As System.Delegate In delegateToProcess.GetInvocationList
			Me.InvokeDelegate(handler, args)
		Next
	End Sub

	Private Sub InvokeDelegate(ByVal delegateToInvoke As System.Delegate, ByVal args() As Object)
		Dim SynchronizeInvoke As ComponentModel.ISynchronizeInvoke = Nothing
		' Target is Nothing for Shared handler methods, so those handlers take the direct-call
		' branch.
		If GetType(ComponentModel.ISynchronizeInvoke).IsInstanceOfType(delegateToInvoke.Target) Then _
		SynchronizeInvoke = DirectCast(delegateToInvoke.Target, ComponentModel.ISynchronizeInvoke)
		If SynchronizeInvoke IsNot Nothing Then
			If Not SynchronizeInvoke.InvokeRequired Then
				delegateToInvoke.DynamicInvoke(args)
			Else
				Try
					' Invoke blocks until the handler finishes on the owning thread. This path
					' rethrows the handler's exceptions; direct calls let them propagate, wrapped in
					' TargetInvocationException.
					SynchronizeInvoke.Invoke(delegateToInvoke, args)
				Catch ex As Exception
					Throw
				End Try
			End If
		Else
			delegateToInvoke.DynamicInvoke(args)
		End If
	End Sub
#End Region

End Class
#End Region

#Region " DoWorkEventArgs Class "
Public Class DoWorkEventArgs
	Inherits VS2005.DoWorkEventArgs

#Region " New "
	Public Sub New(ByVal argument As Object)
		MyBase.New(argument)
	End Sub
#End Region

End Class
#End Region

#Region " ProgressChangedEventArgs "
Public Class ProgressChangedEventArgs
	Inherits VS2005.ProgressChangedEventArgs

#Region " New "
	Public Sub New(ByVal percentage As Integer, ByVal userState As Object)
		MyBase.New(percentage, userState)
	End Sub
#End Region

End Class
#End Region

#Region " RunWorkerCompletedEventArgs "
Public Class RunWorkerCompletedEventArgs
	Inherits VS2005.RunWorkerCompletedEventArgs

#Region " New "
	''' <summary>
	''' The cancel argument becomes the Cancelled property.
	''' </summary>
	Public Sub New(ByVal result As Object, ByVal runException As Exception, ByVal cancel As Boolean)
		MyBase.New(result, runException, cancel)
	End Sub
#End Region

End Class
#End Region
