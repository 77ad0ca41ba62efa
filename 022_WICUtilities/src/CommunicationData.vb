' Carries one communication template together with its sender: identifiers, process, system and
' function names, subject and body text, sender details, and the active windows of both template
' and sender. The constructor and PopulateFromDataSet both go through InitObject, which puts every
' field back to an empty or zero default. PopulateFromDataSet then copies the first row of the
' first table into the fields, replacing each database null with a fixed fallback, so callers read
' a filled object rather than a DataRow. Verify adds no broken rules, so nothing checks the values
' after loading.
Imports Microsoft.VisualBasic
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS
Imports Wic.Utilities.Mapping

'-----------------------------------------------------------------------------
' Project	 : WIC.Utilities
' Class		 : CommunicationData
' 
' Namespace: WIC.Utilities
'
' <summary>
'     BO class for communication data 
' </summary>
'<history>
' 	11/11/2005	Created
'-----------------------------------------------------------------------------
Public Class CommunicationData
    Inherits BusinessObject

    ''' <summary>
    ''' Both identifiers read as 0 when unset, whether that comes from InitObject or from a null
    ''' column in PopulateFromDataSet.
    ''' </summary>
    Private mCommunicationTemplateID As Integer
    Private mCommunicationSenderID As Integer

    Private mProcessName As String
    Private mSystemName As String
    Private mFunctionName As String
    Private mSubject As String
    Private mBody As String


    Private mSenderName As String
    Private mSenderAddress As String
    Private mSenderDescription As String

    ''' <summary>
    ''' Before loading, these hold Nothing, which for DateTime is its minimum value. After
    ''' PopulateFromDataSet, a null column gives the far-past or far-future literal instead, so the
    ''' two unset states compare differently.
    ''' </summary>
    Private mTemplateActiveFrom As DateTime
    Private mTemplateActiveTo As DateTime
    Private mSenderActiveFrom As DateTime
    Private mSenderActiveTo As DateTime

    Public Property CommunicationTemplateID() As Integer
        Get
            Return mCommunicationTemplateID
        End Get
        Set(ByVal Value As Integer)
            mCommunicationTemplateID = Value
        End Set
    End Property

    Public Property CommunicationSenderID() As Integer
        Get
            Return mCommunicationSenderID
        End Get
        Set(ByVal Value As Integer)
            mCommunicationSenderID = Value
        End Set
    End Property

    Public Property ProcessName() As String
        Get
            Return mProcessName
        End Get
        Set(ByVal Value As String)
            mProcessName = Value
        End Set
    End Property

    Public Property SystemName() As String
        Get
            Return mSystemName
        End Get
        Set(ByVal Value As String)
            mSystemName = Value
        End Set
    End Property

    Public Property FunctionName() As String
        Get
            Return mFunctionName
        End Get
        Set(ByVal Value As String)
            mFunctionName = Value
        End Set
    End Property

    Public Property Subject() As String
        Get
            Return mSubject
        End Get
        Set(ByVal Value As String)
            mSubject = Value
        End Set
    End Property

    Public Property Body() As String
        Get
            Return mBody
        End Get
        Set(ByVal Value As String)
            mBody = Value
        End Set
    End Property

    Public Property SenderName() As String
        Get
            Return mSenderName
        End Get
        Set(ByVal Value As String)
            mSenderName = Value
        End Set
    End Property

    Public Property SenderAddress() As String
        Get
            Return mSenderAddress
        End Get
        Set(ByVal Value As String)
            mSenderAddress = Value
        End Set
    End Property

    Public Property SenderDescription() As String
        Get
            Return mSenderDescription
        End Get
        Set(ByVal Value As String)
            mSenderDescription = Value
        End Set
    End Property

    Public Property TemplateActiveFrom() As DateTime
        Get
            Return mTemplateActiveFrom
        End Get
        Set(ByVal Value As DateTime)
            mTemplateActiveFrom = Value
        End Set
    End Property

    Public Property TemplateActiveTo() As DateTime
        Get
            Return mTemplateActiveTo
        End Get
        Set(ByVal Value As DateTime)
            mTemplateActiveTo = Value
        End Set
    End Property


    Public Property SenderActiveFrom() As DateTime
        Get
            Return mSenderActiveFrom
        End Get
        Set(ByVal Value As DateTime)
            mSenderActiveFrom = Value
        End Set
    End Property

    Public Property SenderActiveTo() As DateTime
        Get
            Return mSenderActiveTo
        End Get
        Set(ByVal Value As DateTime)
            mSenderActiveTo = Value
        End Set
    End Property

    ''' -----------------------------------------------------------------------------
    ''' 
    ''' Function:	New()
    ''' 
    ''' <summary>
    ''' constructor -
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' <history>
    ''' 	11/11/2005	Created
    ''' </history>
    ''' -----------------------------------------------------------------------------
    Public Sub New()
        MyBase.New()
        ' Filling defaults here means a new object never holds Nothing in its string fields.
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        mCommunicationTemplateID = 0
        mCommunicationSenderID = 0

        mProcessName = ""
        mSystemName = ""
        mFunctionName = ""
        mSubject = ""
        mBody = ""

        mSenderName = ""
        mSenderAddress = ""
        mSenderDescription = ""

        mTemplateActiveFrom = Nothing
        mTemplateActiveTo = Nothing
        mSenderActiveFrom = Nothing
        mSenderActiveTo = Nothing
    End Sub

    Public Overrides Sub Verify()

    End Sub

    ''' <summary>
    ''' Reads only Rows(0) of Tables(0) and ignores any further rows and tables. A Nothing DataSet,
    ''' no tables or an empty first table leave the object at its InitObject defaults. Each named
    ''' column must exist in that table, since the DataRow indexer throws for an unknown name.
    ''' </summary>
    Public Sub PopulateFromDataSet(ByVal dsCommData As DataSet)
        Dim lDataRow As DataRow
        Try
            ' Resetting first means a call that finds no row does not keep values from an earlier
            ' load.
            InitObject()
            ' AndAlso stops at the first false test, so Tables(0) is indexed only once a table is
            ' known to exist.
            If (Not dsCommData Is Nothing) AndAlso (Not dsCommData.Tables Is Nothing) _
                   AndAlso (dsCommData.Tables.Count > 0) Then
                If (dsCommData.Tables(0).Rows.Count > 0) Then
                    lDataRow = dsCommData.Tables(0).Rows(0)

                    ' The If operator picks either the column value or the fallback before
                    ' converting: a DBNull ID gives 0, a stored 42 gives 42, and a value CInt
                    ' cannot convert throws.
                    mCommunicationTemplateID = CInt(If(IsDBNull(lDataRow("CommunicationTemplateID")) = False, lDataRow("CommunicationTemplateID"), 0))
                    mCommunicationSenderID = CInt(If(IsDBNull(lDataRow("CommunicationSenderID")) = False, lDataRow("CommunicationSenderID"), 0))
                    ' CStr turns a non-string column value into its text form; only DBNull becomes
                    ' the empty string.
                    mProcessName = CStr(If(IsDBNull(lDataRow("ProcessName")) = False, lDataRow("ProcessName"), ""))
                    mSystemName = CStr(If(IsDBNull(lDataRow("SystemName")) = False, lDataRow("SystemName"), ""))
                    mFunctionName = CStr(If(IsDBNull(lDataRow("FunctionName")) = False, lDataRow("FunctionName"), ""))
                    mSubject = CStr(If(IsDBNull(lDataRow("Subject")) = False, lDataRow("Subject"), ""))
                    mBody = CStr(If(IsDBNull(lDataRow("Body")) = False, lDataRow("Body"), ""))
                    mSenderName = CStr(If(IsDBNull(lDataRow("SenderName")) = False, lDataRow("SenderName"), ""))
                    mSenderAddress = CStr(If(IsDBNull(lDataRow("SenderAddress")) = False, lDataRow("SenderAddress"), ""))
                    mSenderDescription = CStr(If(IsDBNull(lDataRow("SenderDescription")) = False, lDataRow("SenderDescription"), ""))
                    ' A null start becomes the far-past literal and a null end becomes the
                    ' far-future literal, so a missing bound leaves that side of the window open.
                    mTemplateActiveFrom = CDate(If(IsDBNull(lDataRow("TemplateActiveFrom")) = False, lDataRow("TemplateActiveFrom"), #1/1/1900#))
                    mTemplateActiveTo = CDate(If(IsDBNull(lDataRow("TemplateActiveTo")) = False, lDataRow("TemplateActiveTo"), #12/31/2999#))
                    mSenderActiveFrom = CDate(If(IsDBNull(lDataRow("SenderActiveFrom")) = False, lDataRow("SenderActiveFrom"), #1/1/1900#))
                    mSenderActiveTo = CDate(If(IsDBNull(lDataRow("SenderActiveTo")) = False, lDataRow("SenderActiveTo"), #12/31/2999#))

                End If
            End If
        Catch ex As Exception
            ' Throw with no operand rethrows the same exception with its stack trace. Fields
            ' assigned before the failure keep their new values, and later ones keep the
            ' InitObject defaults.
            Throw
        End Try

    End Sub
End Class
