' Keeps a participant's adjunctive-eligibility entries in the typed INCOMECONTACTADJUNCTIVEITEM
' table of a dsAdjEligibilityContact and answers questions about them with DataView RowFilter
' expressions. Entries are keyed by STATEWICID, SCREENDATE and ADJUNCTIVEID.
' AddAdjunctiveEligibilityContactRow first asks HasAdjunctiveID whether that key exists, then
' either updates the matching row or adds a new one, and DeleteAdjunctiveEligibilityContactRow
' removes a row by the same key. The Has* properties and single-table lookups such as GetProofCode
' filter a copy of the dataset, so the live table's DefaultView, which
' AdjunctiveEligibilityContacts sets and IsAdjunctivelyEligible counts, keeps the filter its
' callers gave it. Lookups that take a DataTable argument filter that table's own DefaultView
' instead.
#Region " Imports "
Imports WIC.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports System.Data.SqlClient
Imports DRALENIA.BPDS.DataMapping

#End Region

Public Class AdjunctiveEligibilityContact
    Inherits BusinessManagerBase

#Region " Member Variables "

    ''' <summary>
    ''' Starts as an empty typed dataset, so on a default-constructed instance the queries that read
    ''' it find no rows and return False, "N" or an empty proof code.
    ''' </summary>
    Private mAdjunctiveEligibilityContactDS As New dsAdjEligibilityContact
    Public mUpdatedDS As New DataSet
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Backing field for ScreenDate; because it is Public, code that writes it directly bypasses
    ''' the time-stripping the property applies.
    ''' </summary>
    Public mScreenDate As Date

    Public mOriginalScreenDate As Date

    Public mDeleted As Boolean

    Private Const MaxScreenDate As Integer = 365  'Maximum number of days allowed before the Adjunctive Eligibility was created and screening date

#End Region

#Region " Constants "
    ''' <summary>
    ''' ADJUNCTIVEID values that HasFoodStamps, HasTANF, HasMedicaid, HasFDPIR and HasOther look
    ''' for; each is matched against rows of every participant and screen date in the table.
    ''' </summary>
    Private Const FoodStampsID As Integer = 1
    Private Const TanfID As Integer = 2
    Private Const MedicaidID As Integer = 3
    Private Const FDPIRID As Integer = 4
    Private Const OtherID As Integer = 5
#End Region

#Region " Properties "

    Public Property DataSet() As dsAdjEligibilityContact
        Get
            Return mAdjunctiveEligibilityContactDS
        End Get
        Set(ByVal Value As dsAdjEligibilityContact)
            ' Replacing the dataset also leaves behind any RowFilter or Sort set on the old
            ' table's DefaultView, since each table owns its own default view.
            mAdjunctiveEligibilityContactDS = Value
        End Set
    End Property

    Public Property ScreenDate() As DateTime
        Get
            ' Round-tripping through the short date string keeps the day and drops the time, so a
            ' value set at 14:30 reads back as midnight of the same day.
            Return CType(mScreenDate.ToShortDateString, Date)
        End Get
        Set(ByVal Value As DateTime)
            mScreenDate = CType(Value.ToShortDateString, Date)
        End Set
    End Property

    Public Property OriginalScreenDate() As DateTime
        Get
            Return mOriginalScreenDate
        End Get
        Set(ByVal Value As DateTime)
            mOriginalScreenDate = Value
        End Set
    End Property

    Public Property Deleted() As Boolean
        Get
            Return mDeleted
        End Get
        Set(ByVal Value As Boolean)
            mDeleted = Value
        End Set
    End Property

    'returns whether the participant has an Adjunctive Eligibility at all
    Public ReadOnly Property IsAdjunctivelyEligible() As Boolean

        Get
            ' Counts through the live DefaultView, so a RowFilter left on it by
            ' AdjunctiveEligibilityContacts narrows this answer; with no filter it is True as soon
            ' as the table holds any row.
            Dim dv As DataView = mAdjunctiveEligibilityContactDS.INCOMECONTACTADJUNCTIVEITEM.DefaultView
            If dv.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get

    End Property

    Public ReadOnly Property HasFoodStamps() As Boolean
        Get
            Dim FoodStampsFilter As String = String.Empty
            Dim cFoodStamps As String = ""
            Dim foodStampsdvFiltered As DataView
            ' The filter goes on a copy so the live table's DefaultView keeps whatever RowFilter
            ' callers set; the price is a full copy of the dataset on every read.
            Dim FilterdsAdjEligibilityContact As dsAdjEligibilityContact = DirectCast(mAdjunctiveEligibilityContactDS.Copy, dsAdjEligibilityContact)

            With FilterdsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEM
                ' With FoodStampsID = 1 the expression reads ADJUNCTIVEID = '1', the id written as
                ' quoted text.
                FoodStampsFilter = .ADJUNCTIVEIDColumn.ColumnName & " = '" & FoodStampsID & "'"
            End With

            foodStampsdvFiltered = FilterdsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEM.DefaultView
            foodStampsdvFiltered.RowFilter = FoodStampsFilter
            ' Any row with the id makes this True, whatever its STATEWICID or SCREENDATE.
            If foodStampsdvFiltered.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property HasTANF() As Boolean
        Get
            Dim TANFFilter As String = String.Empty
            Dim cTANF As String = ""
            Dim TANFdvFiltered As DataView
            ' Same copy-and-filter test as HasFoodStamps, here for TanfID (2).
            Dim FilterdsAdjEligibilityContact As dsAdjEligibilityContact = DirectCast(mAdjunctiveEligibilityContactDS.Copy, dsAdjEligibilityContact)

            With FilterdsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEM
                TANFFilter = .ADJUNCTIVEIDColumn.ColumnName & " = '" & TanfID & "'"
            End With

            TANFdvFiltered = FilterdsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEM.DefaultView
            TANFdvFiltered.RowFilter = TANFFilter
            If TANFdvFiltered.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property HasMedicaid() As Boolean
        Get
            Dim MedicaidFilter As String = String.Empty
            Dim cMedicaid As String = ""
            Dim MedicaiddvFiltered As DataView
            ' Same copy-and-filter test as HasFoodStamps, here for MedicaidID (3).
            Dim FilterdsAdjEligibilityContact As dsAdjEligibilityContact = DirectCast(mAdjunctiveEligibilityContactDS.Copy, dsAdjEligibilityContact)

            With FilterdsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEM
                MedicaidFilter = .ADJUNCTIVEIDColumn.ColumnName & " = '" & MedicaidID & "'"
            End With

            MedicaiddvFiltered = FilterdsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEM.DefaultView
            MedicaiddvFiltered.RowFilter = MedicaidFilter
            If MedicaiddvFiltered.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get

    End Property

    Public ReadOnly Property HasFDPIR() As Boolean
        Get
            Dim AdjFilter As String = String.Empty
            Dim cFDPIR As String = ""
            Dim AdjdvFiltered As DataView
            ' Same copy-and-filter test as HasFoodStamps, here for FDPIRID (4).
            Dim FilterdsAdjEligibilityContact As dsAdjEligibilityContact = DirectCast(mAdjunctiveEligibilityContactDS.Copy, dsAdjEligibilityContact)

            With FilterdsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEM
                AdjFilter = .ADJUNCTIVEIDColumn.ColumnName & " = '" & FDPIRID & "'"
            End With

            AdjdvFiltered = FilterdsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEM.DefaultView
            AdjdvFiltered.RowFilter = AdjFilter
            If AdjdvFiltered.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property HasOther() As Boolean

        Get
            Dim AdjFilter As String = String.Empty
            Dim cOther As String = ""
            Dim AdjdvFiltered As DataView
            ' Same copy-and-filter test as HasFoodStamps, here for OtherID (5).
            Dim FilterdsAdjEligibilityContact As dsAdjEligibilityContact = DirectCast(mAdjunctiveEligibilityContactDS.Copy, dsAdjEligibilityContact)

            With FilterdsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEM
                AdjFilter = .ADJUNCTIVEIDColumn.ColumnName & " = '" & OtherID & "'"
            End With

            AdjdvFiltered = FilterdsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEM.DefaultView
            AdjdvFiltered.RowFilter = AdjFilter
            If AdjdvFiltered.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

#End Region

    Public Sub New()

    End Sub

    Public Sub New(ByVal AdjunctiveEligibilityContactDS As dsAdjEligibilityContact)
        ' Keeps a reference to the caller's dataset, not a copy, so rows added or removed through
        ' this object change that dataset too.
        mAdjunctiveEligibilityContactDS = AdjunctiveEligibilityContactDS
    End Sub

    'Returns the list of Adjunctive Eligibility
    Public Function AdjunctiveEligibilityContacts(Optional ByVal Filter As String = "", Optional ByVal Sort As String = "") As DataView
        ' Returns the table's shared DefaultView rather than a new view, so the filter and sort
        ' set here persist for later callers and for IsAdjunctivelyEligible.
        With mAdjunctiveEligibilityContactDS.INCOMECONTACTADJUNCTIVEITEM
            Dim dv As DataView
            dv = .DefaultView

            ' An empty Filter or Sort leaves the view's previous value in place instead of
            ' clearing it.
            If Filter.Length > 0 Then
                dv.RowFilter = Filter
            End If

            If Sort.Length > 0 Then
                dv.Sort = Sort
            End If

            Return dv
        End With
    End Function

    'Returns whether a Participant's Adjunctive Eligibility exists for the given Date
    Public Function ContactExists(ByVal STATEWICID As String, ByVal SCREENDATE As String, ByVal ADJUNCTIVEID As Integer) As Boolean
        Dim AdjunctiveEligibilityContactRow As dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow

        Try
            ' Uses the typed table's primary-key lookup, which needs an exact match on all three
            ' key parts, including any time stored in the screen date; the SCREENDATE text is
            ' converted implicitly to the key's date type, and text that cannot be read as a date
            ' throws.
            AdjunctiveEligibilityContactRow = mAdjunctiveEligibilityContactDS.INCOMECONTACTADJUNCTIVEITEM.FindBySTATEWICIDSCREENDATEADJUNCTIVEID(STATEWICID, SCREENDATE, ADJUNCTIVEID)

            If AdjunctiveEligibilityContactRow IsNot Nothing Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    'Used to add an Adjunctive Eligibility to the DataSet  

    Public Sub AddAdjunctiveEligibilityContactRow(ByVal StateWICID As String, ByVal SCREENDATE As Date, ByVal ADJUNCTIVEID As Integer, ByVal PROOFCODE As String, ByVal INDIVIDUALONLY As String, ByVal User As String)

        ' Collects at most one Error rule; the Finally block turns it into a
        ' BusinessObjectException, so callers see any failure here only as that exception type.
        Dim rules As New Rules

        Try
            ' Chooses update or insert: when a row with this id, participant and screen day exists
            ' it is overwritten in place, otherwise a new row is added, so calling twice with the
            ' same key leaves one row.
            If HasAdjunctiveID(ADJUNCTIVEID, StateWICID, SCREENDATE.Date) Then
                Dim AdjunctiveEligibilityContactRow1 As dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow
                ' The time is dropped from the date so the key lookup matches the stored
                ' day.
                AdjunctiveEligibilityContactRow1 = mAdjunctiveEligibilityContactDS.INCOMECONTACTADJUNCTIVEITEM.FindBySTATEWICIDSCREENDATEADJUNCTIVEID(StateWICID, SCREENDATE.Date, ADJUNCTIVEID)

                ' The key columns are rewritten with the same values, and both create and modify
                ' stamps are set, so after an update the row names this user and time as creator
                ' as well as modifier.
                AdjunctiveEligibilityContactRow1.STATEWICID = StateWICID
                AdjunctiveEligibilityContactRow1.SCREENDATE = SCREENDATE
                AdjunctiveEligibilityContactRow1.ADJUNCTIVEID = ADJUNCTIVEID
                AdjunctiveEligibilityContactRow1.PROOFCODE = PROOFCODE
                AdjunctiveEligibilityContactRow1.INDIVIDUALONLY = INDIVIDUALONLY
                AdjunctiveEligibilityContactRow1.CREATEUSERID = User
                AdjunctiveEligibilityContactRow1.CREATEDTTM = Now
                AdjunctiveEligibilityContactRow1.MODIFYUSERID = User
                AdjunctiveEligibilityContactRow1.MODIFYDTTM = Now

            Else
                Dim AdjunctiveEligibilityContactRow As dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow
                AdjunctiveEligibilityContactRow = mAdjunctiveEligibilityContactDS.INCOMECONTACTADJUNCTIVEITEM.NewINCOMECONTACTADJUNCTIVEITEMRow

                AdjunctiveEligibilityContactRow.STATEWICID = StateWICID
                ' SCREENDATE is stored as passed, time included; HasAdjunctiveID and
                ' FindBySTATEWICIDSCREENDATEADJUNCTIVEID match by equality with a date-only
                ' string, so rows meant for them need a midnight value such as the ScreenDate
                ' property yields.
                AdjunctiveEligibilityContactRow.SCREENDATE = SCREENDATE
                AdjunctiveEligibilityContactRow.ADJUNCTIVEID = ADJUNCTIVEID
                AdjunctiveEligibilityContactRow.PROOFCODE = PROOFCODE
                AdjunctiveEligibilityContactRow.INDIVIDUALONLY = INDIVIDUALONLY
                AdjunctiveEligibilityContactRow.CREATEUSERID = User
                AdjunctiveEligibilityContactRow.CREATEDTTM = Now
                AdjunctiveEligibilityContactRow.MODIFYUSERID = User
                AdjunctiveEligibilityContactRow.MODIFYDTTM = Now

                ' Adding enforces the table's primary key, so a duplicate key raises an exception
                ' here that the catch turns into an Error rule.
                mAdjunctiveEligibilityContactDS.INCOMECONTACTADJUNCTIVEITEM.AddINCOMECONTACTADJUNCTIVEITEMRow(AdjunctiveEligibilityContactRow)
            End If
        Catch ex As Exception
            ' Only the message is kept; the exception's type and stack trace do not reach the
            ' rule.
            rules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            If rules.Count > 0 Then
                Throw New BusinessObjectException(rules)
            End If
        End Try
    End Sub


    Public Sub DeleteAdjunctiveEligibilityContactRow(ByVal StateWICID As String, ByVal SCREENDATE As Date, ByVal ADJUNCTIVEID As Integer)
        Dim AdjunctiveEligibilityContactRow As dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow = Nothing

        AdjunctiveEligibilityContactRow = mAdjunctiveEligibilityContactDS.INCOMECONTACTADJUNCTIVEITEM.FindBySTATEWICIDSCREENDATEADJUNCTIVEID(StateWICID, SCREENDATE.Date, ADJUNCTIVEID)

        ' A key with no row is ignored, so deleting twice or deleting something never added does
        ' nothing.
        If AdjunctiveEligibilityContactRow IsNot Nothing Then
            ' Remove takes the row out of the table instead of marking it Deleted, so the table's
            ' pending changes hold no delete for this row.
            mAdjunctiveEligibilityContactDS.INCOMECONTACTADJUNCTIVEITEM.RemoveINCOMECONTACTADJUNCTIVEITEMRow(AdjunctiveEligibilityContactRow)
        End If
    End Sub

    'Returns the Adjunctive Eligibility that matches the StateWICID
    Public Function FindBySTATEWICIDSCREENDATEADJUNCTIVEID(ByVal DATA As DataTable, ByVal STATEWICID As String, ByVal SCREENDATE As Date, ByVal ADJUCNTIVEID As Integer) _
        As dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow

        Dim dvFiltered As DataView
        Dim Filter As String = String.Empty

        With mAdjunctiveEligibilityContactDS.INCOMECONTACTADJUNCTIVEITEM
            ' Column names come from this instance's table but the filter runs on DATA, so DATA
            ' needs columns of the same names; the date is written as MM/dd/yyyy and compared by
            ' equality, so only a row stamped at midnight of that day matches.
            Filter = .STATEWICIDColumn.ColumnName & " = '" & STATEWICID & "' AND " _
                & .SCREENDATEColumn.ColumnName & " = '" & SCREENDATE.ToString("MM/dd/yyyy") & "' AND " _
                & .ADJUNCTIVEIDColumn.ColumnName & " =" & ADJUCNTIVEID
        End With

        ' Sets the RowFilter on DATA's shared DefaultView, where it stays after the call returns.
        dvFiltered = DATA.DefaultView
        dvFiltered.RowFilter = Filter

        If dvFiltered.Count > 0 Then
            ' Only the first matching row in view order is returned.
            Return CType(dvFiltered.Item(0).Row, dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow)
        Else
            Return Nothing
        End If

    End Function


    'Returns the Adjunctive Eligibility for the given STATEWICID
    Public Function FindBySTATEWICIDScreenDate(ByVal DATA As DataTable, ByVal STATEWICID As String, ByVal SCREENDATE As Date) As DataView
        Dim dvFiltered As DataView
        Dim Filter As String = String.Empty

        With mAdjunctiveEligibilityContactDS.INCOMECONTACTADJUNCTIVEITEM
            ' The half-open range from the screen day to the next day catches any time of day: a
            ' row stamped 14:30 that day is at or after its midnight and before the next one,
            ' while a row at the next midnight is excluded.
            Filter = .STATEWICIDColumn.ColumnName & " = '" & STATEWICID & "' AND " _
                     & .SCREENDATEColumn.ColumnName & " >= '" & SCREENDATE.ToString("MM/dd/yyyy") & "' AND " _
                     & .SCREENDATEColumn.ColumnName & " < '" & SCREENDATE.AddDays(1).ToString("MM/dd/yyyy") & "'"
        End With

        dvFiltered = DATA.DefaultView
        dvFiltered.RowFilter = Filter

        ' Returns Nothing rather than an empty view when nothing matches, so callers must test for
        ' Nothing before using the result.
        If dvFiltered.Count > 0 Then
            Return dvFiltered
        Else
            Return Nothing
        End If
    End Function

    Public Function FindByScreenDate(ByVal DATA As DataTable, ByVal SCREENDATE As Date) As DataView
        Dim dvFiltered As DataView
        Dim Filter As String = String.Empty

        With mAdjunctiveEligibilityContactDS.INCOMECONTACTADJUNCTIVEITEM
            ' Same day range as FindBySTATEWICIDScreenDate, but over every participant in DATA.
            Filter = .SCREENDATEColumn.ColumnName & " >= '" & SCREENDATE.ToString("MM/dd/yyyy") & "' AND " _
                     & .SCREENDATEColumn.ColumnName & " < '" & SCREENDATE.AddDays(1).ToString("MM/dd/yyyy") & "'"
        End With

        dvFiltered = DATA.DefaultView
        dvFiltered.RowFilter = Filter

        If dvFiltered.Count > 0 Then
            Return dvFiltered
        Else
            Return Nothing
        End If
    End Function

    'Returns an Adjunctive Eligibility IndividualOnly Flag
    Public Function GetAdjunctiveIndividualOnly(ByVal AdjunctiveID As Integer) As String
        Dim dvFiltered As DataView
        Dim Filter As String = String.Empty
        Dim IndividualID As String = ""
        Dim FilterdsAdjEligibilityContact As dsAdjEligibilityContact = DirectCast(mAdjunctiveEligibilityContactDS.Copy, dsAdjEligibilityContact)

        Dim TableRef As dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMDataTable
        ' Filter data view based on Adjunctive ID for given household
        ' Set the filter expression for the Adjunctive Eligibility data view

        TableRef = FilterdsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEM
        With TableRef
            ' The id is matched across every participant and screen date in the copy, so when
            ' several rows carry it the first in view order decides the flag.
            Filter = .ADJUNCTIVEIDColumn.ColumnName & " = '" & AdjunctiveID & "'"
        End With

        dvFiltered = FilterdsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEM.DefaultView
        dvFiltered.RowFilter = Filter

        ' If there are records in the view, there should be exactly 1.
        If dvFiltered.Count > 0 Then

            ' Trim removes only spaces, so a padded value such as "Y " comes back as "Y".
            IndividualID = (CType(dvFiltered.Item(0).Row, dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow)).INDIVIDUALONLY.Trim(" "c)
            Return IndividualID

        Else
            ' With no row for the id the flag defaults to "N".
            Return "N"
        End If

    End Function

    Public Function GetProofCode(ByVal STATEWICID As String, ByVal SCREENDATE As Date, ByVal ADJUNCTIVEID As Integer) As String

        Dim dvFiltered As DataView
        Dim Filter As String = String.Empty
        Dim ProofCode As String = ""

        Dim FilterdsAdjEligibilityContact As _
        dsAdjEligibilityContact = DirectCast(mAdjunctiveEligibilityContactDS.Copy, dsAdjEligibilityContact)

        ' Set the filter expression for the adjunctive eligibility data view
        With FilterdsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEM
            ' The upper-bound string is left without its closing quote; the next statement opens
            ' with that quote, so the joined filter reads SCREENDATE < 'next day' AND ADJUNCTIVEID
            ' = '3' for id 3.
            Filter = .STATEWICIDColumn.ColumnName & " = '" & STATEWICID & "' AND " _
                     & .SCREENDATEColumn.ColumnName & " >= '" & SCREENDATE.ToString("MM/dd/yyyy") & "' AND " _
                     & .SCREENDATEColumn.ColumnName & " < '" & SCREENDATE.AddDays(1).ToString("MM/dd/yyyy")
            Filter = Filter & "' AND " & .ADJUNCTIVEIDColumn.ColumnName & " = '" & ADJUNCTIVEID.ToString & "'"
        End With

        ' Filter data view based on Screening Date for given household
        dvFiltered = FilterdsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEM.DefaultView
        dvFiltered.RowFilter = Filter

        ' If there are records in the view, there should be exactly 1.
        If dvFiltered.Count > 0 Then
            ProofCode = (CType(dvFiltered.Item(0).Row, dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow)).PROOFCODE.Trim(" "c)
            Return ProofCode
        End If
        ' An empty string, not Nothing, signals that no row matched the participant, day and id.
        Return ProofCode
    End Function

    ' Returns a boolean value indicating
    ' whether or not the adjunctive eligibility is active for a
    ' particular adjunctiveID.
    Public Function IsActive(ByVal ADJElIGIBILITY As DataTable, ByVal ADJUNCTIVEID As Integer) As Boolean
        Dim dvFiltered As DataView
        Dim Filter As String = String.Empty
        ' Column names are written literally, so this works on any table with ADJUNCTIVEID and
        ' ACTIVE columns, not only this class's dataset, and the filter stays on that table's
        ' DefaultView afterwards.
        Filter = "ADJUNCTIVEID = '" _
           & ADJUNCTIVEID.ToString() _
           & "'"
        ' Filter data view based upon adjunctive eligibility id
        dvFiltered = ADJElIGIBILITY.DefaultView
        dvFiltered.RowFilter = Filter
        If dvFiltered.Count > 0 Then

            ' return the active flag value from the view
            If dvFiltered.Item(0).Item("ACTIVE").Equals("Y") Then
                Return True

            Else
                Return False
            End If
        End If
        Return False
    End Function


    Public Function IsIndividualOnly(ByVal ADJUNCTIVEID As Integer) As Boolean
        Dim filterAdjunctiveEligibilityContactDS As dsAdjEligibilityContact = DirectCast(mAdjunctiveEligibilityContactDS.Copy, dsAdjEligibilityContact)
        Dim dvFiltered As Data.DataView
        Dim Filter As String = String.Empty

        With filterAdjunctiveEligibilityContactDS.INCOMECONTACTADJUNCTIVEITEM
            Filter = .ADJUNCTIVEIDColumn.ColumnName & " = '" & ADJUNCTIVEID.ToString() & "'"

            ' Filter data view based on Adjunctive ID. If active, the individualOnly flag will be set to 'Y'
            dvFiltered = filterAdjunctiveEligibilityContactDS.INCOMECONTACTADJUNCTIVEITEM.DefaultView
            dvFiltered.RowFilter = Filter

            If dvFiltered.Count > 0 Then

                ' return the individualonly flag value from the view
                If dvFiltered.Item(0).Item(.INDIVIDUALONLYColumn.ColumnName).Equals("Y") Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False

            End If
        End With
    End Function


    Public Function HasAdjunctiveID(ByVal ADJUNCTIVEID As Integer) As Boolean
        Dim FilterdsAdjEligibilityContact As _
            dsAdjEligibilityContact = DirectCast(mAdjunctiveEligibilityContactDS.Copy, dsAdjEligibilityContact)
        Dim Filter As String = String.Empty
        Dim FilterdvFiltered As DataView

        With FilterdsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEM
            ' True when any row for any participant or date carries the id.
            Filter = .ADJUNCTIVEIDColumn.ColumnName & " = '" & ADJUNCTIVEID.ToString() & "'"
        End With

        FilterdvFiltered = FilterdsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEM.DefaultView
        FilterdvFiltered.RowFilter = Filter

        If FilterdvFiltered.Count > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Function HasAdjunctiveID(ByVal ADJUNCTIVEID As Integer, ByVal STATEWICID As String, ByVal SCREENDATE As Date) As Boolean
        Dim FilterdsAdjEligibilityContact As _
            dsAdjEligibilityContact = DirectCast(mAdjunctiveEligibilityContactDS.Copy, dsAdjEligibilityContact)
        Dim Filter As String = String.Empty
        Dim FilterdvFiltered As DataView

        With FilterdsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEM
            Filter = .ADJUNCTIVEIDColumn.ColumnName & " = '" & ADJUNCTIVEID.ToString() & "'"
            Filter &= " AND " & .STATEWICIDColumn.ColumnName & " = '" & STATEWICID.ToString & "'"
            ' The screen date is written as MM/dd/yyyy, dropping any time on the argument, and
            ' compared by equality, so only rows stored at midnight of that day are found.
            Filter &= " AND " & .SCREENDATEColumn.ColumnName & " = '" & SCREENDATE.ToString("MM/dd/yyyy") & "'"
        End With

        FilterdvFiltered = FilterdsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEM.DefaultView
        FilterdvFiltered.RowFilter = Filter

        If FilterdvFiltered.Count > 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    'Returns the Name of Foreign Key column in Adjunctive Eligibility table
    Public Function FindForeignKeyColumnName(ByVal Data As DataTable) As String

        Dim ForeignKey As String = String.Empty
        Try
            ' Needs a table that belongs to a dsAdjEligibilityContact with at least one relation:
            ' a table with no dataset fails on Nothing, one from another dataset type fails the
            ' cast, a dataset without relations fails on Relations(0), and each exception is
            ' rethrown.
            Dim MainDs As dsAdjEligibilityContact = DirectCast(Data.DataSet, dsAdjEligibilityContact)
            Dim rel As DataRelation = MainDs.Relations(0)
            ' Only the first relation and its first child column are read, whichever table was
            ' passed in.
            ForeignKey = rel.ChildColumns(0).ColumnName
            Return ForeignKey
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
