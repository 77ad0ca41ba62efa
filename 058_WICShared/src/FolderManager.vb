' Starts the participant and vendor folder programs as separate processes and records each process
' id under the caller location that asked for it, in one shared sorted list. The open methods fill
' that list. CloseFolders reads it for one location, asks each running process to close its main
' window, and then empties the list. AnyParticipantFolderOpen reads the same list to see whether a
' folder started from a location is still running. The permission property reports whether the
' current staff member has write access to at least one of a fixed set of features.
Imports System.IO
Imports WIC.Security
Public NotInheritable Class FolderManager
	Const InitialWindowTitle As String = "Participant List"
	''' <summary>
	''' Keyed by CallerLocation, with an ArrayList of process ids as each value; it is created once
	''' in the shared constructor, and its entries are cleared per key but never removed.
	''' </summary>
	Private Shared CurrentProcesses As SortedList
	Public Enum CallerLocation
		ParticipantFolder = 1
		WaitingListManager
		Prescreening
		VendorFolder
		ParticipantList
		' Names the callers use: the vendor list opens the vendor folders, the waiting list manager
		' opens household members' folders, batch issue resolution is a form of the participant list.
		VendorList = VendorFolder
		''' <summary>
		''' An alias takes the value of the member it names, so HouseHold is 2 like
		''' WaitingListManager, and both share one list entry; MasterCalendar is set to 6 because
		''' ParticipantList already holds 5.
		''' </summary>
		HouseHold = WaitingListManager
		ClinicAdminForm = ParticipantList
		MasterCalendar = 6
	End Enum

	Private Sub New()

	End Sub

	Shared Sub New()
		CurrentProcesses = New SortedList
	End Sub

	''' <summary>
	''' Creates the list for a location on first use, so repeated launches from one location build
	''' up ids, duplicates included.
	''' </summary>
	Private Shared Sub AppendProcess(ByVal InvokedFrom As CallerLocation, ByVal processId As Integer)
		' check to see if call location 
		If Not CurrentProcesses.Contains(InvokedFrom) Then
			CurrentProcesses.Add(InvokedFrom, New ArrayList)
		End If
		CType(CurrentProcesses(InvokedFrom), ArrayList).Add(processId)
	End Sub

	Public Shared Sub OpenParticipantFolder(ByVal invokedFrom As CallerLocation, ByVal stateWicId As String, ByVal agencyId As String, ByVal clinicId As String, Optional ByVal IsCASApplication As String = "", Optional ByVal IsTransferred As String = "")
		'
		' Start folder process
		'
		Dim ResourceMgr As New Common.ResourceManager
		Try
			Dim Args As String
			Try
				Dim myProcess As New Process
				' With both optional values empty this gives, for example, "123 01 05  " with
				' trailing spaces; a value that contains a space reaches the program as two
				' arguments.
				Args = stateWicId & " " & agencyId & " " & clinicId & " " & IsCASApplication & " " & IsTransferred
				With myProcess
					' The executable is found in the folder of the executing assembly, not in the
					' working directory.
					.StartInfo.FileName = Path.Combine(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location()), "ParticipantFolder.exe")
					.StartInfo.Arguments = Args
					.StartInfo.WindowStyle = ProcessWindowStyle.Normal
					.Start()
				End With
				' The id must be read here because it is no longer available after Close; Close
				' frees only this handle, and the started program keeps running.
				AppendProcess(invokedFrom, myProcess.Id)
				myProcess.Close()
			Catch Ex As Exception
				Throw (Ex)
			End Try

		Finally
			ResourceMgr = Nothing
		End Try
	End Sub
	Public Shared Sub OpenVendorFolder(ByVal invokedFrom As CallerLocation, ByVal vendorId As String)
		'
		' Start folder process
		'
		Dim ResourceMgr As New Common.ResourceManager
		Try
			Dim Args As String
			Try
				Dim myProcess As New Process
				' The vendor id is the whole argument string.
				Args = vendorId
				With myProcess
					.StartInfo.FileName = Path.Combine(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location()), "VendorFolder.exe")
					.StartInfo.Arguments = Args
					.StartInfo.WindowStyle = ProcessWindowStyle.Normal
					.Start()
				End With
				AppendProcess(invokedFrom, myProcess.Id)
				myProcess.Close()
			Catch Ex As Exception
				Throw (Ex)
			End Try

		Finally
			ResourceMgr = Nothing
		End Try
	End Sub
	''' <summary>
	''' Closes the folders opened from the given location.
	''' </summary>
	''' <param name="invokedFrom"></param>
	''' <remarks>
	''' Note: This is to find all the participant folder opened for that case
	''' </remarks>
	Public Shared Sub CloseFolders(ByVal invokedFrom As CallerLocation)
		' Indexing a SortedList with a missing key returns Nothing, so a location that never
		' opened a folder is skipped.
		If Not CurrentProcesses(invokedFrom) Is Nothing Then
			Dim idx As Integer
			For idx = 0 To CurrentProcesses(invokedFrom).Count - 1
				Try
					Dim proc As Process
					' GetProcessById throws ArgumentException when no process has that id, for
					' example because the folder was already closed; the catch skips it so the
					' loop continues.
					proc = Process.GetProcessById(CInt(CurrentProcesses(invokedFrom)(idx)))
					If Not proc.HasExited Then
						' CloseMainWindow only asks the program to close, so the program may still
						' be running afterwards.
						proc.CloseMainWindow()
						proc.Close()
					End If
				Catch aex As ArgumentException
				End Try
			Next idx
			' The ids are cleared whether or not each program actually closed.
			CType(CurrentProcesses(invokedFrom), ArrayList).Clear()
		End If
	End Sub

	Public Shared ReadOnly Property HasPermissionForParticipantFolder() As Boolean
		Get
			Dim staff As IStaffMember = Security.ApplicationManager.CurrentStaffMember()
			' Or, unlike OrElse, calls every HasPermission check even after one returns true; the
			' result is True if any one grants write access.
			Dim hasPermission As Boolean = _
				staff.HasPermission(AccessLevelTypeEnum.WriteAccess, FeatureTypeEnum.BRINORAAssessmentOutcome) Or _
				staff.HasPermission(AccessLevelTypeEnum.WriteAccess, FeatureTypeEnum.BelrerelDentalReferral) Or _
				staff.HasPermission(AccessLevelTypeEnum.WriteAccess, FeatureTypeEnum.ECIParentGuardianConsentToEval) Or _
				staff.HasPermission(AccessLevelTypeEnum.WriteAccess, FeatureTypeEnum.RxRequestPriorAuth) Or _
				staff.HasPermission(AccessLevelTypeEnum.WriteAccess, FeatureTypeEnum.RxRequestSheet) Or _
				staff.HasPermission(AccessLevelTypeEnum.WriteAccess, FeatureTypeEnum.RxAuthenticationLetter) Or _
				staff.HasPermission(AccessLevelTypeEnum.WriteAccess, FeatureTypeEnum.BirthcertificateCaseDataEntry) Or _
				staff.HasPermission(AccessLevelTypeEnum.WriteAccess, FeatureTypeEnum.VitalExpectedNoBirthCertificate) Or _
				staff.HasPermission(AccessLevelTypeEnum.WriteAccess, FeatureTypeEnum.VitalExpectedBirthCertificateRequested) Or _
				staff.HasPermission(AccessLevelTypeEnum.WriteAccess, FeatureTypeEnum.ConfirmUndocumentedMigrantSeasonalFarmWorker) Or _
				staff.HasPermission(AccessLevelTypeEnum.WriteAccess, FeatureTypeEnum.MonthlyIncomeAndVerification) Or _
				staff.HasPermission(AccessLevelTypeEnum.WriteAccess, FeatureTypeEnum.EstimatedMonthlyIncome) Or _
				staff.HasPermission(AccessLevelTypeEnum.WriteAccess, FeatureTypeEnum.BelrerelPublicHealthLeadCaseMessages) Or _
				staff.HasPermission(AccessLevelTypeEnum.WriteAccess, FeatureTypeEnum.BelrerelPublicHealthLeadRecords) Or _
				staff.HasPermission(AccessLevelTypeEnum.WriteAccess, FeatureTypeEnum.BelrerelPublicHealthHealthCheckMedicheck) Or _
				staff.HasPermission(AccessLevelTypeEnum.WriteAccess, FeatureTypeEnum.BelrerelPublicHealthLeadCaseManagement) Or _
				staff.HasPermission(AccessLevelTypeEnum.WriteAccess, FeatureTypeEnum.BelrerelPublicHealthHealthCheckScreening) Or _
				staff.HasPermission(AccessLevelTypeEnum.WriteAccess, FeatureTypeEnum.BRINORAWelnetiaLeadForm1) Or _
				staff.HasPermission(AccessLevelTypeEnum.WriteAccess, FeatureTypeEnum.DalroRenDirectReferral)


			Return (hasPermission)
		End Get
	End Property

	Public Shared Function AnyParticipantFolderOpen(ByVal invokedFrom As CallerLocation) As Boolean
		' first check if this check is running in the ParticipantList and Participantfolder
		' if this check is ran from ParticipantFolder list child folder should not count
		Try
			' Tracked ids are checked only when the entry assembly name contains
			' "ParticipantList"; AndAlso stops before indexing when nothing has been started yet.
			If Reflection.Assembly.GetEntryAssembly.FullName.IndexOf("ParticipantList") > -1 AndAlso CurrentProcesses.Count > 0 AndAlso Not CurrentProcesses(invokedFrom) Is Nothing Then
				Dim idx As Integer
				For idx = 0 To CurrentProcesses(invokedFrom).Count - 1
					Try
						Dim proc As Process
						proc = Process.GetProcessById(CInt(CurrentProcesses(invokedFrom)(idx)))
						If Not proc.HasExited Then
							' The first tracked process that is still running is enough to answer
							' True.
							Return (True)
						End If
					Catch aex As ArgumentException
					End Try
				Next
			ElseIf Reflection.Assembly.GetEntryAssembly.FullName.IndexOf("ParticipantFolder") > -1 Then
				' Inside a participant folder program, the answer is True without looking at
				' tracked processes.
				Return (True)
			End If
		Catch aex As ArgumentException
		End Try
		' False is returned for any other entry assembly, and when none of the tracked processes
		' are still running.
		Return (False)
	End Function
End Class
