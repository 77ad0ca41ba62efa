' Looks up race and ethnicity codes in a reference table that RaceEthnicity loads on first use and
' keeps in a shared DataView. The table comes from raceEthnicity.xml in the session's local data
' path, or from the RACEETHNICITY database table when reading the file fails.
' GetWicRaceEthnicityCode maps an ethnicity code plus five race flags to a WIC combined code, and
' the GetRaceEthnicity overloads look up by code. All three filter rows by column name and copy a
' row into a RaceEthnicityListItem. Two of them set RowFilter on the shared view itself, so one
' call's filter stays until the next.
Imports System.IO
Imports DRALENIA.BPDS.DataAccess
Imports System.Data.SqlClient
Imports WIC.Common.Mapping

Namespace WIC.Common
    ''' <summary>
    ''' Every lookup member is Shared, so no instance is needed.
    ''' </summary>
    Public Class RaceEthnicity
        ''' <summary>
        ''' Each value selects one column name through GetEthnicity; dcWicRaceEthnicityCode selects
        ''' the combined WIC code column.
        ''' </summary>
        Public Enum EthnicityEnum
            dcEthnicityCode
            dcWicRaceEthnicityCode
        End Enum

        Public Enum RaceEnum
            dcAmericanIndian
            dcAsian
            dcBlack
            dcPacificIslander
            dcWhite
        End Enum

        ''' <summary>
        ''' Column names of the reference table, used both in RowFilter expressions and to read row
        ''' values; RACE1CD to RACE5CD hold the race flags in the order American Indian, Asian,
        ''' Black, Pacific Islander, White.
        ''' </summary>
        Public Const ETHNICITYCODE As String = "ETHNICITYCD"
        Public Const AMERICANINDIAN As String = "RACE1CD"
        Public Const ASIAN As String = "RACE2CD"
        Public Const BLACK As String = "RACE3CD"
        Public Const PACIFICISLANDER As String = "RACE4CD"
        Public Const WHITE As String = "RACE5CD"
        Public Const WICRACEETHNICITYCODE As String = "WICRACEETHNICITYCD"
        ''' <summary>
        ''' Combined code that the code-based GetRaceEthnicity overload filters on when called with
        ''' neither code.
        ''' </summary>
        Public Const UnknownRaceEthnicityCode As String = "999"
        Public Const UnknownEthnicityCode As String = "9"

        ''' <summary>
        ''' Instantiated only to reach a database connection through its DBHelper when the XML file
        ''' cannot be read.
        ''' </summary>
        Private Class RaceEthnicityManager
            Inherits BusinessManagerBase
        End Class

        ''' <summary>
        ''' Cached default view of the loaded table; it stays Nothing until a load succeeds, so a
        ''' failed load is tried again on the next access.
        ''' </summary>
        Private Shared mRaceEthnicity As DataView

        Private Shared ReadOnly Property RaceEthnicityView() As DataView
            Get
                ' Holds the latest load failure; it is cleared after a successful database read
                ' and thrown only if both sources fail, so the caller then sees the database error
                ' rather than the file error.
                Dim loadException As Exception = Nothing
                If mRaceEthnicity Is Nothing Then
                    Dim raceEthnicityDataSet As New DataSet
                    Dim sessionSettings As SessionSettings = SessionSettings.Load()
                    Try
                        ' Any exception here, such as a missing file, is caught and leads to the
                        ' database read below.
                        raceEthnicityDataSet.ReadXml(Path.Combine(sessionSettings.LocalDataPath, "raceEthnicity.xml"))
                    Catch ex As Exception
                        loadException = ex
                    End Try

                    If (loadException IsNot Nothing) Then
                        Try
                            Dim manager As New RaceEthnicityManager
                            Using connection As IDbConnection = manager.DBHelper.DatabaseConnection
                                Using cmd As New SqlCommand("SELECT * FROM RACEETHNICITY")
                                    cmd.CommandType = CommandType.Text
                                    raceEthnicityDataSet = DBUtil.ExecuteDataSet(cmd, connection)
                                    ' An error while closing is ignored; the Using block still
                                    ' disposes the connection.
                                    Try
                                        connection.Close()
                                    Catch ex As Exception

                                    End Try
                                End Using
                            End Using
                            loadException = Nothing
                        Catch ex As Exception
                            loadException = ex
                        End Try
                    End If

                    If (loadException IsNot Nothing) Then
                        Throw loadException
                    End If

                    ' Only the first table of the DataSet is used, whichever source filled it.
                    mRaceEthnicity = raceEthnicityDataSet.Tables(0).DefaultView
                End If
                Return mRaceEthnicity
            End Get
        End Property

        ''' <summary>
        ''' Maps an EthnicityEnum value to its column name; a value outside the enum matches no case
        ''' and yields Nothing.
        ''' </summary>
        Private Shared Function GetEthnicity(ByVal ethnicity As EthnicityEnum) As String
            Select Case ethnicity
                Case EthnicityEnum.dcEthnicityCode
                    Return ETHNICITYCODE
                Case EthnicityEnum.dcWicRaceEthnicityCode
                    Return WICRACEETHNICITYCODE
            End Select
            Return Nothing
        End Function

        ''' <summary>
        ''' Maps a RaceEnum value to its race flag column in the same way, with Nothing for a value
        ''' outside the enum.
        ''' </summary>
        Private Shared Function GetRace(ByVal race As RaceEnum) As String
            Select Case race
                Case RaceEnum.dcAmericanIndian
                    Return AMERICANINDIAN
                Case RaceEnum.dcAsian
                    Return ASIAN
                Case RaceEnum.dcBlack
                    Return BLACK
                Case RaceEnum.dcPacificIslander
                    Return PACIFICISLANDER
                Case RaceEnum.dcWhite
                    Return WHITE
            End Select
            Return Nothing
        End Function

        ''' <summary>
        ''' Finds the WIC combined code for an item's ethnicity code and five race flags. The params
        ''' array alternates column name and value, so {0} is the ethnicity column, {1} its value,
        ''' {2} the American Indian column, and so on. For example, the filter reads
        ''' ETHNICITYCD='&lt;EthnicityCode&gt;' AND RACE1CD='&lt;IsAmericanIndian&gt;' AND … AND
        ''' RACE5CD='&lt;IsWhite&gt;'. If no row matches, the blank item created first is used, so
        ''' an empty string is returned.
        ''' </summary>
        Public Shared Function GetWicRaceEthnicityCode(ByVal RaceEthnicityListItem As RaceEthnicityListItem) As String
            Dim raceEthnicity As New RaceEthnicityListItem
            Dim params As String() = New String() {GetEthnicity(EthnicityEnum.dcEthnicityCode), _
                                                   RaceEthnicityListItem.EthnicityCode, _
                                                   GetRace(RaceEnum.dcAmericanIndian), _
                                                   RaceEthnicityListItem.IsAmericanIndian, _
                                                   GetRace(RaceEnum.dcAsian), _
                                                   RaceEthnicityListItem.IsAsian, _
                                                   GetRace(RaceEnum.dcBlack), _
                                                   RaceEthnicityListItem.IsBlack, _
                                                   GetRace(RaceEnum.dcPacificIslander), _
                                                   RaceEthnicityListItem.IsPacificIslander, _
                                                   GetRace(RaceEnum.dcWhite), _
                                                   RaceEthnicityListItem.IsWhite}

            Try
                ' The filter is set on the shared view and stays there after the call returns.
                RaceEthnicityView.RowFilter = String.Format("{0}='{1}' AND {2}='{3}' AND {4}='{5}' AND {6}='{7}' AND {8}='{9}' AND {10}='{11}' ", params)
                ' Every matching row replaces raceEthnicity, so with several matches the last one
                ' wins; only its WicRaceEthnicityCode reaches the caller.
                For Each view As DataRowView In RaceEthnicityView
                    raceEthnicity = New RaceEthnicityListItem(view.Item(ETHNICITYCODE).ToString(), view.Item(AMERICANINDIAN).ToString(), view.Item(ASIAN).ToString(), view.Item(BLACK).ToString(), view.Item(PACIFICISLANDER).ToString(), view.Item(WHITE).ToString(), view.Item(WICRACEETHNICITYCODE).ToString())
                Next
            Catch ex As Exception
                Throw ex
            End Try

            Return raceEthnicity.WicRaceEthnicityCode
        End Function

        ''' <summary>
        ''' Reverse lookup: filters the shared view on the item's WIC combined code alone and
        ''' returns an item built from the last matching row. The two description fields are left
        ''' Nothing. With no match, the result is the blank item created first, whose code fields
        ''' are empty strings.
        ''' </summary>
        Public Shared Function GetRaceEthnicity(ByVal RaceEthnicityListItem As RaceEthnicityListItem) As RaceEthnicityListItem
            Dim raceEthnicity As New RaceEthnicityListItem

            Try
                RaceEthnicityView.RowFilter = String.Format("{0}='{1}'", GetEthnicity(EthnicityEnum.dcWicRaceEthnicityCode), RaceEthnicityListItem.WicRaceEthnicityCode)
                For Each view As DataRowView In RaceEthnicityView
                    ' Column values are passed in the constructor's own parameter order, Black
                    ' before Asian.
                    raceEthnicity = New RaceEthnicityListItem(view.Item(ETHNICITYCODE).ToString(), view.Item(AMERICANINDIAN).ToString(), view.Item(BLACK).ToString(), view.Item(ASIAN).ToString(), view.Item(PACIFICISLANDER).ToString(), view.Item(WHITE).ToString(), view.Item(WICRACEETHNICITYCODE).ToString())
                Next
            Catch ex As Exception
                Throw ex
            End Try

            Return raceEthnicity
        End Function

        ''' <summary>
        ''' Builds a filter from whichever of the two optional codes is non-empty, joining both with
        ''' AND. It reads through a new DataView over the cached table, so the shared view's
        ''' RowFilter is neither used nor changed. With neither code, it looks up the unknown
        ''' combined code. Returns the first matching row with both descriptions filled, or Nothing
        ''' when no row matches.
        ''' </summary>
        Public Shared Function GetRaceEthnicity(Optional ByVal RaceEthnicityCode As String = Nothing, Optional ByVal EthnicityCode As String = Nothing) As RaceEthnicityListItem
            Dim raceEthnicity As RaceEthnicityListItem = Nothing
            Dim filter As String = String.Empty

            If Not String.IsNullOrEmpty(RaceEthnicityCode) Then
                If filter.Length > 0 Then filter &= " AND "
                ' Single quotes are doubled so the value stays one string literal in the filter
                ' expression; for example, a code O'X becomes WICRACEETHNICITYCD='O''X'.
                filter &= GetEthnicity(EthnicityEnum.dcWicRaceEthnicityCode) & "='" & Replace(RaceEthnicityCode, "'", "''") & "'"
            End If

            If Not String.IsNullOrEmpty(EthnicityCode) Then
                If filter.Length > 0 Then filter &= " AND "
                filter &= GetEthnicity(EthnicityEnum.dcEthnicityCode) & "='" & Replace(EthnicityCode, "'", "''") & "'"
            End If

            If String.IsNullOrEmpty(filter) Then
                filter &= GetEthnicity(EthnicityEnum.dcWicRaceEthnicityCode) & "='" & UnknownRaceEthnicityCode & "'"
            End If

            Using raceEthnicityDataView As New DataView(RaceEthnicityView.Table)
                raceEthnicityDataView.RowFilter = filter
                For Each raceEthnicityRow As DataRowView In raceEthnicityDataView
                    raceEthnicity = New RaceEthnicityListItem(raceEthnicityRow(ETHNICITYCODE).ToString(), _
                                                              raceEthnicityRow(AMERICANINDIAN).ToString(), _
                                                              raceEthnicityRow(BLACK).ToString(), _
                                                              raceEthnicityRow(ASIAN).ToString(), _
                                                              raceEthnicityRow(PACIFICISLANDER).ToString(), _
                                                              raceEthnicityRow(WHITE).ToString(), _
                                                              raceEthnicityRow(WICRACEETHNICITYCODE).ToString())
                    ' ETHNICITYDESCRIPTION and RACEDESCRIPTION are read by name, so the loaded
                    ' table must contain both columns or the indexer throws.
                    raceEthnicity.WicEthnicityDescription = raceEthnicityRow("ETHNICITYDESCRIPTION").ToString()
                    raceEthnicity.WicRaceDescription = raceEthnicityRow("RACEDESCRIPTION").ToString()
                    ' Exit For keeps the first match, while the other two lookups keep the last.
                    Exit For
                Next
            End Using

            Return raceEthnicity
        End Function

    End Class

    ''' <summary>
    ''' One row of the reference table: the ethnicity code, five race flags kept as strings as read
    ''' from the table, the WIC combined code, its two descriptions and audit stamps.
    ''' </summary>
    <Serializable()> _
    Public Class RaceEthnicityListItem
        Inherits DRALENIA.BPDS.BusinessObject

#Region " Member Variables "
        Private mEthnicityCode As String
        Private mIsAmericanIndian As String
        Private mIsAsian As String
        Private mIsBlack As String
        Private mIsPacificIslander As String
        Private mIsWhite As String
        Private mWicRaceEthnicityCode As String
        Private mWicRaceDescription As String
        Private mWicEthnicityDescription As String
        Private mCreateUserId As String
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date
#End Region

#Region " Properties "

        Public Property EthnicityCode() As String
            Get
                Return mEthnicityCode
            End Get
            Set(ByVal Value As String)
                mEthnicityCode = Value
            End Set
        End Property
        Public Property IsAmericanIndian() As String
            Get
                Return mIsAmericanIndian
            End Get
            Set(ByVal Value As String)
                mIsAmericanIndian = Value
            End Set
        End Property
        Public Property IsAsian() As String
            Get
                Return mIsAsian
            End Get
            Set(ByVal Value As String)
                mIsAsian = Value
            End Set
        End Property
        Public Property IsBlack() As String
            Get
                Return mIsBlack
            End Get
            Set(ByVal Value As String)
                mIsBlack = Value
            End Set
        End Property
        Public Property IsWhite() As String
            Get
                Return mIsWhite
            End Get
            Set(ByVal Value As String)
                mIsWhite = Value
            End Set
        End Property
        Public Property IsPacificIslander() As String
            Get
                Return mIsPacificIslander
            End Get
            Set(ByVal Value As String)
                mIsPacificIslander = Value
            End Set
        End Property
        Public Property WicRaceEthnicityCode() As String
            Get
                Return mWicRaceEthnicityCode
            End Get
            Set(ByVal Value As String)
                mWicRaceEthnicityCode = Value
            End Set
        End Property
        Public Property WicRaceDescription() As String
            Get
                Return mWicRaceDescription
            End Get
            Set(ByVal Value As String)
                mWicRaceDescription = Value
            End Set
        End Property
        Public Property WicEthnicityDescription() As String
            Get
                Return mWicEthnicityDescription
            End Get
            Set(ByVal Value As String)
                mWicEthnicityDescription = Value
            End Set
        End Property
        Public Property CreateUserId() As String
            Get
                Return mCreateUserId
            End Get
            Set(ByVal Value As String)
                mCreateUserId = Value
            End Set
        End Property
        Public Property CreateDate() As Date
            Get
                Return mCreateDate
            End Get
            Set(ByVal Value As Date)
                mCreateDate = Value
            End Set
        End Property
        Public Property ModifyUserId() As String
            Get
                Return mModifyUserId
            End Get
            Set(ByVal Value As String)
                mModifyUserId = Value
            End Set
        End Property
        Public Property ModifyDate() As Date
            Get
                Return mModifyDate
            End Get
            Set(ByVal Value As Date)
                mModifyDate = Value
            End Set
        End Property

#End Region

#Region " Constructors "

        Public Sub New()
            'Set the Field Mappings
            InitObject()
        End Sub

        ''' <summary>
        ''' Takes the Black flag before the Asian flag, unlike the column order of the table
        ''' constants. It does not call InitObject, so field mappings are not loaded, and the
        ''' description and audit fields keep their type defaults (Nothing for strings) instead of
        ''' empty strings.
        ''' </summary>
        Public Sub New(ByVal ethnicityCode As String, _
                       ByVal isAmericanIndian As String, _
                       ByVal isBlack As String, _
                       ByVal isAsian As String, _
                       ByVal isPacificIslander As String, _
                       ByVal isWhite As String, _
                       ByVal wicRaceEthnicityCode As String)

            Me.EthnicityCode = ethnicityCode
            Me.IsAmericanIndian = isAmericanIndian
            Me.IsBlack = isBlack
            Me.IsAsian = isAsian
            Me.IsPacificIslander = isPacificIslander
            Me.IsWhite = isWhite
            Me.WicRaceEthnicityCode = wicRaceEthnicityCode

        End Sub

#End Region

#Region " Overrides "

        Protected Overrides Sub InitObject()

            'Load the Field Mappings, this is req for all CRUD methods to work properly.
            FieldMappings = RaceEthnicityListItemMapping.GetMappings()
            ' Load receives FieldMappings, so the mappings must be assigned before this call.
            FieldValues.Load(FieldMappings)

            ' Every string field starts as an empty string and both dates as Date.MinValue, so a
            ' default item's WicRaceEthnicityCode is the empty string that GetWicRaceEthnicityCode
            ' returns when nothing matches.
            mEthnicityCode = ""
            mIsAmericanIndian = ""
            mIsBlack = ""
            mIsWhite = ""
            mIsPacificIslander = ""
            mIsAsian = ""
            mWicEthnicityDescription = ""
            mWicRaceDescription = ""
            mWicRaceEthnicityCode = ""
            mCreateUserId = ""
            mCreateDate = Nothing
            mModifyUserId = ""
            mModifyDate = Nothing

        End Sub

        ''' <summary>
        ''' Adds no checks, so any values pass verification.
        ''' </summary>
        Public Overrides Sub Verify()

        End Sub

#End Region

    End Class

    ''' <summary>
    ''' Typed collection; the indexer's DirectCast throws InvalidCastException for a stored item of
    ''' another type.
    ''' </summary>
    <Serializable()> _
    Public Class RaceEthnicityListItems
        Inherits DRALENIA.BPDS.BusinessObjectCollection

        Default Public Overloads Property Item(ByVal index As Integer) As RaceEthnicityListItem
            Get
                Return DirectCast(MyBase.Item(index), RaceEthnicityListItem)
            End Get
            Set(ByVal Value As RaceEthnicityListItem)
                MyBase.Item(index) = Value
            End Set
        End Property
    End Class
End Namespace
