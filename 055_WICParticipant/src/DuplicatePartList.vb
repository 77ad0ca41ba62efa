' Finds likely duplicate participant records and scores each candidate pair.
' DuplicateParticipantFinder4 loads configuration tests and participant rows through a
' ParticipantManager. RunCalculations turns each row into descriptor strings with MemberDescriber,
' hashes them into buckets, and scores only rows that share a bucket. RunCalculationsForGivenIDs
' instead scores every pair of loaded rows. DuplicateParticipantComparer gives each pair a rounded
' percentage of display tests that matched, and the results go into a DuplicateParticipants
' collection, whose SetKey gives a pair one key in either order and which SaveDupes passes back to
' the manager.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.Utilities
' --------------------------------------------------------------------
' Data Classes
' --------------------------------------------------------------------
' DuplicateParticipantComparer --
'
' This class is used to compare pairs of records in the DuplicateParticpantData
' table.  It uses the tests defined in the DuplicateParticpantConfiguration table
' to determine a percent-match that may indicate that the two records are duplicates.
' Because of the cost in performance in the tests, this process is used only for the
' display of potential duplicates - not for the calculation of potential duplicates.
' --------------------------------------------------------------------

Public Class DuplicateParticipantComparer
    ''' <summary>
    ''' The constructor replaces this list with the tests the configuration table returns for the
    ''' chosen mode, and Compare scores against it.
    ''' </summary>
    Public Tests As New List(Of dsDuplicateParticipantConfiguration.Test)
    Private mForDisplay As Boolean = False

    ''' <summary>
    ''' Each Compare call sets these, putting the lower-sorting ID and its "Last, First" name in the
    ''' 1 slots, so they describe only the most recent pair.
    ''' </summary>
    Public StatewicID1, StatewicID2, DisplayName1, DisplayName2 As String
    Public ReadOnly Property Key As String
        Get
            ' The IDs are joined with no separator, which matches the DuplicateParticipantID that
            ' DuplicateParticipant.SetKey builds for the same ordered pair.
            Return StatewicID1 & StatewicID2
        End Get
    End Property

    Public Sub New(ByVal dt As dsDuplicateParticipantConfiguration.dtDuplicateParticipantConfigurationDataTable, ForDisplay As Boolean)
        mForDisplay = ForDisplay
        Tests = dt.GetTests(mForDisplay)
    End Sub

    ''' <summary>
    ''' Compare clears this at its start, then adds the FieldCriteriaID of every test whose IsMatch
    ''' returned True.
    ''' </summary>
    Public FailedTests As New List(Of Integer)

    ''' <summary>
    ''' Returns the share of tests that matched as a whole percentage. Only String and DateTime test
    ''' datatypes are evaluated; a test of any other datatype never adds to the matched count but
    ''' still counts in the divisor.
    ''' </summary>
    Public Function Compare(ByVal R1 As dsuspGetDuplicateParticipantData.uspGetDuplicateParticipantDataRow,
                            ByVal R2 As dsuspGetDuplicateParticipantData.uspGetDuplicateParticipantDataRow) As Integer
        FailedTests.Clear()

        ' Orders the pair so the lower-sorting STATEWICID always fills the 1 slots, whichever row
        ' was passed first.
        If R1.STATEWICID < R2.STATEWICID Then
            StatewicID1 = R1.STATEWICID
            StatewicID2 = R2.STATEWICID
            DisplayName1 = R1.LASTNAME & ", " & R1.FIRSTNAME
            DisplayName2 = R2.LASTNAME & ", " & R2.FIRSTNAME
        Else
            StatewicID1 = R2.STATEWICID
            StatewicID2 = R1.STATEWICID
            DisplayName1 = R2.LASTNAME & ", " & R2.FIRSTNAME
            DisplayName2 = R1.LASTNAME & ", " & R1.FIRSTNAME
        End If

        ' With no tests the result is 0, but the IDs and names above are already set, so callers
        ' can still read them.
        If Tests.Count = 0 Then Return 0

        Dim MatchedTests As Integer = 0

        For Each Test As dsDuplicateParticipantConfiguration.Test In Tests
            Select Case Test.Datatype.Name
                Case GetType(String).Name
                    Dim V1 As String = R1.Field(Of String)(Test.FieldCriteriaID)
                    Dim V2 As String = R2.Field(Of String)(Test.FieldCriteriaID)
                    If Test.IsMatch(V1, V2) Then
                        MatchedTests += 1
                        FailedTests.Add(Test.FieldCriteriaID)
                    End If
                Case GetType(DateTime).Name
                    ' The value is read as Object and converted to Date by the assignment.
                    Dim V1 As Date = R1.Field(Of Object)(Test.FieldCriteriaID)
                    Dim V2 As Date = R2.Field(Of Object)(Test.FieldCriteriaID)
                    If Test.IsMatch(V1, V2) Then
                        MatchedTests += 1
                        FailedTests.Add(Test.FieldCriteriaID)
                    End If
            End Select
        Next

        ' For example, 3 matched tests out of 4 gives 75, and 2 out of 3 gives 66.67.
        Dim PercentMatch As Decimal = 100 * MatchedTests / Tests.Count

        ' Math.Round on a Decimal rounds halves to the even neighbour, so 1 of 8 (12.5) returns 12
        ' and 3 of 8 (37.5) returns 38.
        Return Convert.ToInt32(Math.Round(PercentMatch, 0))
    End Function
End Class


''' <summary>
''' Keeps configuration, participant rows and results between calls. A constructor loads the data,
''' one of the two Run methods fills Dupes, and SaveDupes persists it.
''' </summary>
Public Class DuplicateParticipantFinder4

    Private mDS As dsuspGetDuplicateParticipantData
    Private mDScr As dsDuplicateParticipantConfiguration
    ''' <summary>
    ''' CmpTests drive bucket building in RunCalculations. DspTests are loaded alongside, but the
    ''' scoring comparers read their tests from the configuration table directly.
    ''' </summary>
    Public CmpTests, DspTests As New List(Of dsDuplicateParticipantConfiguration.Test)
    ''' <summary>
    ''' DuplicateParticipantIDs of pairs already recorded as not duplicates. RunCalculations checks
    ''' each new pair against this list.
    ''' </summary>
    Private mNotDupes As List(Of String)

    Private mDupes As New DuplicateParticipants
    ''' <summary>
    ''' Maps a 64-bit descriptor hash to the indexes of the rows that produced it; rows sharing a
    ''' key become candidate pairs.
    ''' </summary>
    Private mBuckets As New Dictionary(Of ULong, List(Of Integer))
    Private mParticipantManager As ParticipantManager
    Private dicScores As New Dictionary(Of Long, Integer)

    Public Property Dupes As DuplicateParticipants
        Get
            Return mDupes
        End Get
        Set(value As DuplicateParticipants)
            mDupes = value
        End Set
    End Property

    Public Sub New(ByVal partMan As ParticipantManager)
        mParticipantManager = partMan
        LoadPartData()
    End Sub
    ''' <summary>
    ''' Forwards StateWicIDs to GetDuplicateParticipantData. The other constructor passes the empty
    ''' default instead.
    ''' </summary>
    Public Sub New(ByVal partMan As ParticipantManager, StateWicIDs As String)
        mParticipantManager = partMan
        LoadPartData(StateWicIDs)
    End Sub

    Private Sub LoadPartData(Optional StateWicIDs As String = "")

        mDScr = mParticipantManager.GetDuplicatePartCriteria()
        CmpTests = mDScr.dtDuplicateParticipantConfiguration.GetTests(False)
        DspTests = mDScr.dtDuplicateParticipantConfiguration.GetTests(True)

        ' Without comparison tests the method returns before loading participant data or the
        ' not-duplicate list, so mDS and mNotDupes stay Nothing. The Run methods read both.
        If CmpTests.Count = 0 Then Exit Sub

        mDS = mParticipantManager.GetDuplicateParticipantData(StateWicIDs)
        mNotDupes = mParticipantManager.GetDuplicatePartNotDupes()
    End Sub

    Public Sub RunCalculations()
        mBuckets.Clear()
        For R = 0 To mDS.uspGetDuplicateParticipantData.Rows.Count - 1
            Dim Row As dsuspGetDuplicateParticipantData.uspGetDuplicateParticipantDataRow = mDS.uspGetDuplicateParticipantData.Rows(R)
            ' A new describer is built for each row. It starts with one empty descriptor, and each
            ' test appends its key to every descriptor, multiplying them where a test yields
            ' several keys.
            Dim ToSoundex As New MemberDescriber
            For Each Test As dsDuplicateParticipantConfiguration.Test In CmpTests
                'Key= Criteria.Tests.FieldCriteriaID
                Select Case Test.TypeOfCompare
                    Case dsDuplicateParticipantConfiguration.Test.TypeOfCompareEnum.Exact
                        Dim S As String = Row.Field(Of String)(Test.FieldCriteriaID)
                        If Test.RemoveSpaces Then
                            ' Removes every character that is not an ASCII letter, not only
                            ' spaces, so "O'Neil-Ray" becomes "ONeilRay".
                            S = System.Text.RegularExpressions.Regex.Replace(S, "[^A-Za-z]", "")
                        End If
                        If Test.CharacterMatchLimit > 0 Then
                            ' Left keeps the first CharacterMatchLimit characters, so with a limit
                            ' of 3 both "Johnson" and "Johnston" become "Joh".
                            S = Left(S, Test.CharacterMatchLimit)
                        End If
                        ToSoundex.AddString(S)
                    Case dsDuplicateParticipantConfiguration.Test.TypeOfCompareEnum.Soundex
                        Dim S As String = Row.Field(Of String)(Test.FieldCriteriaID)
                        If Test.RemoveSpaces Then
                            S = System.Text.RegularExpressions.Regex.Replace(S, "[^A-Za-z]", "")
                        End If
                        If Test.CharacterMatchLimit > 0 Then
                            S = Left(S, Test.CharacterMatchLimit)
                        End If
                        Dim Soundex As New Soundex
                        ' The phonetic code replaces the cleaned text, so differently spelled
                        ' names with the same code share a key.
                        S = Soundex.Compute(S)
                        ToSoundex.AddString(S)
                    Case dsDuplicateParticipantConfiguration.Test.TypeOfCompareEnum.Date
                        Dim D As Date = Row.Field(Of Date)(Test.FieldCriteriaID)
                        ' Adds one key per day in the variance window, so two dates no more than
                        ' that many days apart share at least one descriptor.
                        ToSoundex.AddWindow(D, Test.DateMatchVariance)
                    Case dsDuplicateParticipantConfiguration.Test.TypeOfCompareEnum.DoubleMetaphone
                        Dim S As String = Row.Field(Of String)(Test.FieldCriteriaID)
                        If Test.RemoveSpaces Then
                            S = System.Text.RegularExpressions.Regex.Replace(S, "[^A-Za-z]", "")
                        End If
                        If Test.CharacterMatchLimit > 0 Then
                            S = Left(S, Test.CharacterMatchLimit)
                        End If

                        Dim dm As New DoubleMetaphone
                        dm.GetKeys(S)
                        ' Equal primary and alternate keys add a single variant; different keys
                        ' double the descriptor list.
                        ToSoundex.AddStrings(dm.Key, dm.AltKey)

                    Case Else
                        ' One test with an unrecognised compare type aborts the whole run, not
                        ' only this row.
                        Throw New Exception("Invalid TypeOfCOmpare FieldCriteriaID: " & Test.FieldCriteriaID & " TypeOfCompare: " & Test.TypeOfCompare.ToString())
                End Select

            Next
            ' Each descriptor is a ':'-joined chain of every test's key. Two rows land in the same
            ' bucket only when all tests agree for at least one variant.
            For Each SoundexString In ToSoundex.Descriptors
                Dim HashKey As ULong = Get64BitHash(SoundexString)
                If Not mBuckets.ContainsKey(HashKey) Then
                    Dim lstData As New List(Of Integer)
                    mBuckets.Add(HashKey, lstData)
                End If
                mBuckets(HashKey).Add(R)
            Next
        Next
        'collect all unique combinations
        Dim lstCME As New List(Of Long)
        ' Lists every pair of row indexes within a bucket, so a bucket of 4 rows gives 6 pairs.
        For B = 0 To mBuckets.Keys.Count - 1
            Dim Bucket As ULong = mBuckets.Keys(B)
            If mBuckets(Bucket).Count > 1 Then
                For I1 = 0 To mBuckets(Bucket).Count - 2
                    For I2 = I1 + 1 To mBuckets(Bucket).Count - 1
                        Dim lngCombo As Long = GetComboKey(mBuckets(Bucket)(I1), mBuckets(Bucket)(I2))
                        ' The linear Contains check stops a pair that shares several buckets from
                        ' being scored more than once.
                        If Not lstCME.Contains(lngCombo) Then
                            lstCME.Add(lngCombo)
                        End If
                    Next
                Next
            End If
        Next
        mDupes.Clear()
        For Each lngCME As Long In lstCME
            Dim row1 As Integer = 0
            Dim row2 As Integer = 0
            GetFromComboKey(lngCME, row1, row2)
            Dim dsrow1 As dsuspGetDuplicateParticipantData.uspGetDuplicateParticipantDataRow = mDS.uspGetDuplicateParticipantData.Rows(row1)
            Dim dsrow2 As dsuspGetDuplicateParticipantData.uspGetDuplicateParticipantDataRow = mDS.uspGetDuplicateParticipantData.Rows(row2)
            ' A display-mode comparer is created for each pair. It scores with the display tests,
            ' not the CmpTests used for bucketing.
            Dim cmp As New DuplicateParticipantComparer(mDScr.dtDuplicateParticipantConfiguration, True)
            Dim percent As Integer = cmp.Compare(dsrow1, dsrow2)
            Dim participant1 As String = dsrow1.STATEWICID
            Dim participant2 As String = dsrow2.STATEWICID
            ' Orders the IDs so participant1 sorts first. SetKey applies the same rule again.
            If participant1 > participant2 Then
                participant2 = participant1
                participant1 = dsrow2.STATEWICID
            End If
            Dim x As New DuplicateParticipant()
            x.PercentMatch = percent
            x.StateWICID1 = participant1
            x.StateWICID2 = participant2
            x.SetKey()
            ' Drops pairs already recorded as not duplicates. Display names are not set on results
            ' from this method.
            If Not mNotDupes.Contains(x.DuplicateParticipantID) Then
                mDupes.Add(x)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Packs two row indexes into one Long with the smaller in the high 32 bits, so (3,7) and (7,3)
    ''' both give 3&lt;&lt;32 Or 7 = 12884901895.
    ''' </summary>
    Private Function GetComboKey(ByVal I1 As Integer, ByVal I2 As Integer) As Long
        If I1 < I2 Then
            Dim lngResult As Long = I1
            lngResult = lngResult << 32
            lngResult = lngResult Or I2
            Return lngResult
        Else
            Dim lngResult As Long = I2
            lngResult = lngResult << 32
            lngResult = lngResult Or I1
            Return lngResult
        End If
    End Function
    ''' <summary>
    ''' Unpacks GetComboKey's value by taking the low half first: 12884901895 gives i1 = 7 and i2 =
    ''' 3. The caller treats the two rows alike, so the reversed order does not change the result.
    ''' </summary>
    Private Sub GetFromComboKey(ByVal ComboKey As Long, ByRef i1 As Integer, ByRef i2 As Integer)
        'Low Order Bits
        i1 = ComboKey And &HFFFFFFFFL
        'High Order Bits
        i2 = (ComboKey And &HFFFFFFFF00000000) >> 32
    End Sub

    ''' <summary>
    ''' Scores every pair of loaded rows, with no bucketing and no not-duplicate filter. n rows give
    ''' n(n-1)/2 pairs, so 5 rows give 10. One comparer is reused, and its ordered IDs and names are
    ''' copied right after each Compare, before the next call overwrites them.
    ''' </summary>
    Public Sub RunCalculationsForGivenIDs()
        Dim DT = mDS.uspGetDuplicateParticipantData
        mDupes.Clear()
        Dim cmp As New DuplicateParticipantComparer(mDScr.dtDuplicateParticipantConfiguration, True)
        For R1 = 0 To DT.Rows.Count - 2
            For R2 = R1 + 1 To DT.Rows.Count - 1
                Dim Drow As dsuspGetDuplicateParticipantData.uspGetDuplicateParticipantDataRow = mDS.uspGetDuplicateParticipantData.Rows(R1)
                Dim Drow2 As dsuspGetDuplicateParticipantData.uspGetDuplicateParticipantDataRow = mDS.uspGetDuplicateParticipantData.Rows(R2)

                Dim PercentMatch As Integer = cmp.Compare(Drow, Drow2)
                Dim dup As New DuplicateParticipant
                dup.PercentMatch = PercentMatch
                dup.StateWICID1 = cmp.StatewicID1
                dup.StateWICID2 = cmp.StatewicID2
                dup.DisplayName1 = cmp.DisplayName1
                dup.DisplayName2 = cmp.DisplayName2
                dup.SetKey()
                mDupes.Add(dup)
            Next
        Next
    End Sub

    Public Sub SaveDupes()
        mParticipantManager.SaveDuplicateParticipants(mDupes)
    End Sub

    <CLSCompliant(False)>
    Public Function Get64BitHash(ByVal sIn As String) As UInt64
        Dim bytes As Byte()
        Dim MD5Obj As New System.Security.Cryptography.MD5CryptoServiceProvider()
        bytes = MD5Obj.ComputeHash(System.Text.Encoding.UTF8.GetBytes(sIn))
        MD5Obj.Dispose()
        Dim Hash As UInt64 = 0
        Dim AddValue As UInt64
        For I = 0 To 7
            AddValue = bytes(I)
            AddValue = AddValue << (8 * I)
            Hash += AddValue
        Next
        Return Hash
    End Function

    ''' <summary>
    ''' Builds the descriptor list for one row. For example, AddString("SMITH") gives [":SMITH"];
    ''' AddStrings("K1","K2") then gives [":SMITH:K1", ":SMITH:K2"]; AddWindow on day 100 with
    ''' window 1 then gives six strings ending in :99, :100 and :101.
    ''' </summary>
    Public Class MemberDescriber


        Private lst As New List(Of String)
        Public Sub New()
            ' The single empty seed gives the appends something to extend. Without it, AddString
            ' would change nothing.
            lst.Add("")
        End Sub

        Public ReadOnly Property Descriptors As List(Of String)
            Get
                Return lst
            End Get
        End Property

        Public Sub AddString(ByVal s As String)
            For I = 0 To lst.Count - 1
                lst(I) &= ":" & s
            Next
        End Sub

        Public Sub AddStrings(ByVal s1 As String, ByVal s2 As String)
            If s1 = s2 Then
                AddString(s1)
            Else
                Dim NewStringList As New List(Of String)
                For Each s As String In lst
                    NewStringList.Add(s & ":" & s1)
                    NewStringList.Add(s & ":" & s2)
                Next
                lst = NewStringList
            End If
        End Sub

        Public Sub AddWindow(ByVal dt As DateTime, ByVal window As Integer)
            ' Counts days since 1 January 1900. Assigning the Double TotalDays to an Integer
            ' rounds it, so a time after midday can move a date to the next day number.
            Dim DayNumber As Integer = (dt - New Date(1900, 1, 1)).TotalDays

            If window = 0 Then
                AddString(DayNumber.ToString)
            Else
                Dim NewStringList As New List(Of String)
                For Each s As String In lst
                    ' A window of w adds 2w+1 variants to each existing descriptor.
                    For I = (DayNumber - window) To (DayNumber + window)
                        NewStringList.Add(s & ":" & I)
                    Next
                Next
                lst = NewStringList
            End If


        End Sub
    End Class


End Class

' --------------------------------------------------------------------
' Domain Classes
' --------------------------------------------------------------------
' DuplicateParticipant --
' --------------------------------------------------------------------
<Serializable()>
Public Class DuplicateParticipant
    Inherits BusinessObject

    ''' <summary>
    ''' SetKey builds this pair key from the two ordered IDs, and RunCalculations checks it against
    ''' the not-duplicate list.
    ''' </summary>
    Private mDuplicateParticipantID As String
    Private mStateWICID1 As String
    Private mStateWICID2 As String
    Private mPercentMatch As Integer
    Private mIsDuplicate As String
    Private mCREATEUSERID As String
    Private mCreateDate As DateTime
    Private mMODIFYUSERID As String
    Private mModifyDate As DateTime
    Private mDisplayName1 As String
    Private mDisplayName2 As String

    Public Property DuplicateParticipantID As String
        Get
            Return mDuplicateParticipantID
        End Get
        Set(value As String)
            mDuplicateParticipantID = value
        End Set
    End Property

    Public Property StateWICID1 As String
        Get
            Return mStateWICID1
        End Get
        Set(value As String)
            mStateWICID1 = value
        End Set
    End Property

    Public Property StateWICID2 As String
        Get
            Return mStateWICID2
        End Get
        Set(value As String)
            mStateWICID2 = value
        End Set
    End Property

    Public Property PercentMatch As Integer
        Get
            Return mPercentMatch
        End Get
        Set(value As Integer)
            mPercentMatch = value
        End Set
    End Property

    Public Property IsDuplicate As String
        Get
            Return mIsDuplicate
        End Get
        Set(value As String)
            mIsDuplicate = value
        End Set
    End Property

    Public Property CREATEUSERID As String
        Get
            Return mCREATEUSERID
        End Get
        Set(value As String)
            mCREATEUSERID = value
        End Set
    End Property

    Public Property CreateDate As DateTime
        Get
            Return mCreateDate
        End Get
        Set(value As DateTime)
            mCreateDate = value
        End Set
    End Property

    Public Property MODIFYUSERID As String
        Get
            Return mMODIFYUSERID
        End Get
        Set(value As String)
            mMODIFYUSERID = value
        End Set
    End Property

    Public Property ModifyDate As DateTime
        Get
            Return mModifyDate
        End Get
        Set(value As DateTime)
            mModifyDate = value
        End Set
    End Property

    Public Property DisplayName1 As String
        Get
            Return mDisplayName1
        End Get
        Set(value As String)
            mDisplayName1 = value
        End Set
    End Property

    Public Property DisplayName2 As String
        Get
            Return mDisplayName2
        End Get
        Set(value As String)
            mDisplayName2 = value
        End Set
    End Property

    Public Sub New()
        InitObject()
    End Sub

    ''' <summary>
    ''' Loads field mappings, then resets the stored fields. The display names are not reset here.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.DuplicateParticipantMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mDuplicateParticipantID = ""
        mStateWICID1 = ""
        mStateWICID2 = ""
        mPercentMatch = 0
        mIsDuplicate = ""
        mCREATEUSERID = ""
        mCreateDate = Date.MinValue
        mMODIFYUSERID = ""
        mModifyDate = Date.MinValue
    End Sub

    Public Overrides Sub Verify()
    End Sub

    Public Sub SetKey()
        ' Swaps the IDs so the lower-sorting one comes first. "B","A" gives StateWICID1 "A" and
        ' key "AB", so the key does not depend on the order the IDs were assigned.
        If StateWICID1 > StateWICID2 Then
            Dim S As String = StateWICID1
            StateWICID1 = StateWICID2
            StateWICID2 = S
        End If

        mDuplicateParticipantID = StateWICID1 & StateWICID2
    End Sub

End Class

' --------------------------------------------------------------------
' DuplicateParticipants --
' --------------------------------------------------------------------
Public Class DuplicateParticipants
    Inherits BusinessObjectCollection

    ' Provide a handy subscript property
    Default Public Shadows Property Item(ByVal index As Integer) As DuplicateParticipant
        Get
            ' Casts the base item; a stored item of another type throws InvalidCastException.
            Return CType(MyBase.Item(index), DuplicateParticipant)
        End Get
        Set(ByVal value As DuplicateParticipant)
            MyBase.Item(index) = value
        End Set
    End Property
End Class
