' Keeps one DataTable of participant rows and walks it with a single shared cursor, so the manager
' acts both as the list and as the current row. The Compile methods fill the table from member
' joined to Household, or a caller supplies one, and each of these resets the cursor to -1.
' Callers then advance with GotoNext and read or set the current row through the properties.
' SaveIDs rewinds the cursor and writes each row's ExternalID back to Member.
Imports DRALENIA.BPDS.DataAccess.SQLServer
Imports DRALENIA.BPDS.DataAccess
Imports System.Data
Imports WIC.Common

Public Class OfflineParticipantManager
    Inherits BusinessManagerBase
	''' <summary>
	''' Read by every row property and by Count and ListDisplay. It is replaced as a whole by
	''' AssignParticipantTable or a Compile method, never merged.
	''' </summary>
	Private dtParticipants As New DataTable
	''' <summary>
	''' Position in dtParticipants, where -1 means before the first row. GotoNext must run before
	''' any row property is read, otherwise Rows(-1) throws.
	''' </summary>
	Private Index As Integer = -1

    Public Sub New()
        Index = -1
    End Sub

	Public Sub AssignParticipantTable(ByVal dt As DataTable)
		dtParticipants = dt
		Index = -1
	End Sub
	Public Function GetParticipantTable() As DataTable
		Return dtParticipants
	End Function

	''' <summary>
	''' The constant '' as ExternalID gives each row an empty, writable ExternalID instead of a
	''' null, which SaveIDs later tests by length. If the helper returns Nothing, the old table
	''' stays in place but the cursor is still rewound.
	''' </summary>
	Public Sub CompileListOfNewOfflineParticipants(ByRef GivenDbHelper As SQLServerHelper)
		Dim sSQL As String = "Select StateWicID, LastName, FirstName, " & _
													"coalesce(MiddleInitial, '') as MiddleInitial, " & _
													"DateOfBirth, Gender, " & _
													"coalesce(RaceEthnicity, '') as RaceEthnicity, " & _
													"Language1, " & _
													"coalesce(SSN, '') as SSN, " & _
													"'' as ExternalID  " & _
												"from member join Household " & _
														"on member.HouseholdID = Household.HouseholdID " & _
												"where ExternalID is null"
		Dim dsData As DataSet = GivenDbHelper.ExecuteDataSet(sSQL)
		If Not dsData Is Nothing Then
			dtParticipants = dsData.Tables(0)
		End If
		Index = -1
	End Sub
	''' <summary>
	''' Compiles a listing of all of the participants that do not have an external id
	''' that are in the given agency and clinic
	''' </summary>
	''' <param name="AgencyID">The user's current agency</param>
	''' <param name="ClinicID">The user's current clinic</param>
    Public Function CompileListOfParticipantsWithoutExternalID(ByVal AgencyID As String, ByVal ClinicID As String) As DataSet
        ' Same query as CompileListOfNewOfflineParticipants, narrowed to one agency and service
        ' site. Single quotes in both IDs are doubled so each value stays inside its quoted
        ' literal, for example A'B becomes A''B. It runs through the manager's own DBHelper and
        ' returns the DataSet as well as keeping its first table.
        Dim sSQL As String = "Select StateWicID, LastName, FirstName, " & _
                                                    "coalesce(MiddleInitial, '') as MiddleInitial, " & _
                                                    "DateOfBirth, Gender, " & _
                                                    "coalesce(RaceEthnicity, '') as RaceEthnicity, " & _
                                                    "Language1, " & _
                                                    "coalesce(SSN, '') as SSN, " & _
                                                    "'' as ExternalID   " & _
                             "From member join Household " & _
                                    "on member.HouseholdID = Household.HouseholdID " & _
                             " Where ExternalID is null and AgencyId = '" & Replace(AgencyID, "'", "''") & _
                                    "' and servicesiteid = '" & Replace(ClinicID, "'", "''") & "'"

        Dim dsData As DataSet = DBHelper.ExecuteDataSet(sSQL)
        If Not dsData Is Nothing Then
            dtParticipants = dsData.Tables(0)
        End If
        Index = -1
        Return dsData
    End Function

	''' <summary>
	''' The check-out date is written with the invariant culture as year-month-day, 'T', then
	''' 24-hour time with milliseconds, so 2:05:09.5 PM becomes T14:05:09.500 on any machine. Only
	''' rows with a strictly later ModifyDtTm are returned.
	''' </summary>
	Public Sub CompileListOfChangedParticipantsWhileOffline(ByRef GivenDbHelper As SQLServerHelper, ByVal CheckOutDate As Date)
		' Selects members modified after CheckOutDate that already have an ExternalID. ExternalID
		' is selected as stored, so the ExternalID property reads the current value for these rows.
		Dim sSQL As String = "Select StateWicID, LastName, FirstName, " & _
													"coalesce(MiddleInitial, '') as MiddleInitial, " & _
													"DateOfBirth, Gender, " & _
													"coalesce(RaceEthnicity, '') as RaceEthnicity, " & _
													"Language1, " & _
													"coalesce(SSN, '') as SSN, " & _
													"ExternalID " & _
												"from member join Household " & _
														"on member.HouseholdID = Household.HouseholdID " & _
												"where member.ModifyDtTm > '" & CheckOutDate.ToString("yyyy-MM-dd'T'HH:mm:ss.fff", System.Globalization.CultureInfo.InvariantCulture) & "' and not ExternalID is null"
		Dim dsData As DataSet = GivenDbHelper.ExecuteDataSet(sSQL)
		If Not dsData Is Nothing Then
			dtParticipants = dsData.Tables(0)
		End If
		Index = -1
	End Sub
	''' <summary>
	''' Persists the external ids of all listed participants to the database
	''' </summary>
	Public Sub SaveIDs(ByRef GivenDbHelper As SQLServerHelper)
		' Rewinding first makes the loop cover every row, wherever earlier browsing left the
		' cursor. A blank or whitespace-only ExternalID is saved as NULL, and any other value is
		' quoted with its single quotes doubled. Each row's update also sets ModifyDtTm to the
		' server's getdate().
		Index = -1
		Dim sSQL As String

		While Me.GotoNext
            sSQL = "Update Member Set ExternalID = "
			If ExternalID.Trim.Length = 0 Then
				sSQL &= " NULL,"
			Else
                sSQL &= "'" & Replace(ExternalID, "'", "''") & "',"
			End If
            sSQL &= " ModifyDtTm = getdate() Where StateWicID = " & _
                                      StateWicID
			GivenDbHelper.ExecuteNonQuery(sSQL)
		End While
	End Sub
	''' <summary>
	''' Persists the external ids of all listed participants to the database
	''' </summary>
	Public Sub SaveIDs()
		' Same per-row update as the overload above, but it runs through the manager's own
		' DBHelper instead of a supplied helper.
		Index = -1
		Dim sSQL As String

        While Me.GotoNext
            sSQL = "Update Member Set ExternalID = "
            If ExternalID.Trim.Length = 0 Then
                sSQL &= " NULL,"
            Else
                sSQL &= "'" & Replace(ExternalID, "'", "''") & "',"
            End If
            sSQL &= " ModifyDtTm = getdate() Where StateWicID = " & _
                                      StateWicID
            DBHelper.ExecuteNonQuery(sSQL)
        End While
	End Sub

	''' <summary>
	''' Advances first and then tests, so from -1 the first call lands on row 0. With 3 rows the
	''' calls return True, True, True, then False. After False the cursor stays past the end until
	''' something rewinds it.
	''' </summary>
	Public Function GotoNext() As Boolean
		Index += 1
		Return Index < dtParticipants.Rows.Count
	End Function
	Public Function Count() As Integer
		Return dtParticipants.Rows.Count
	End Function

	''' <summary>
	''' Shows a one-based position. On row 0 of 5 it returns "1 of 5", and before the first GotoNext
	''' it returns "0 of 5".
	''' </summary>
	Public Function ListDisplay() As String
		Return (Index + 1).ToString & " of " & CStr(dtParticipants.Rows.Count)
	End Function

	Public ReadOnly Property StateWicID() As String
		Get
			Return dtParticipants.Rows(Index)("StateWicID")
		End Get
	End Property

	Public ReadOnly Property LastName() As String
		Get
			Return dtParticipants.Rows(Index)("LastName")
		End Get
	End Property

	Public ReadOnly Property FirstName() As String
		Get
			Return dtParticipants.Rows(Index)("FirstName")
		End Get
	End Property

	Public ReadOnly Property MiddleInitial() As String
		Get
			Return dtParticipants.Rows(Index)("MiddleInitial")
		End Get
	End Property

	Public ReadOnly Property DateOfBirth() As Date
		Get
			Return dtParticipants.Rows(Index)("DateOfBirth")
		End Get
	End Property

	Public ReadOnly Property Gender() As String
		Get
			Return dtParticipants.Rows(Index)("Gender")
		End Get
	End Property

	Public ReadOnly Property RaceEthnicity() As String
		Get
			Return dtParticipants.Rows(Index)("RaceEthnicity")
		End Get
	End Property

	Public ReadOnly Property SSN() As String
		Get
			Return dtParticipants.Rows(Index)("SSN")
		End Get
	End Property

	Public ReadOnly Property Language1() As String
		Get
			Return dtParticipants.Rows(Index)("Language1")
		End Get
	End Property

	''' <summary>
	''' The only writable row field. A set value stays in the DataTable and reaches the database
	''' only when SaveIDs runs.
	''' </summary>
	Public Property ExternalID() As String
		Get
			Return dtParticipants.Rows(Index)("ExternalID")
		End Get
		Set(ByVal value As String)
			dtParticipants.Rows(Index)("ExternalID") = value
		End Set
	End Property

End Class
