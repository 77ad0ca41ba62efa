' Carries a typed participant batch dataset together with a member issuance list and a debug SQL
' string, so they move between parts of the program as one object. The xmlMainDataSet property
' turns MainDataSet into XML text on read and rebuilds a typed dataset from XML text on write, so
' the data can travel as a plain string.
Imports System.Data.SqlClient
Imports System.Text
Imports DRALENIA.BPDS.DataAccess

Imports System.Xml.Serialization
''' <summary>
''' This class provides the functionality for the client 
''' to get selected columns and rows of data for the 
''' participant list.
''' </summary>
Public Class ParticipantsForBatch
    Public MainDataSet As ds_uspGetParticipantsForBatch
    Public mMemberIssuances As New WIC.FoodInstruments.MemberIssuanceList
    Private mSQLDebug As String

    Public Property xmlMainDataSet() As String
        Get
            Return dsToString(MainDataSet)
        End Get
        Set(ByVal Value As String)
            MainDataSet = stringToDS(Value)
        End Set
    End Property


    Public Property MemberIssuances As WIC.FoodInstruments.MemberIssuanceList
        Get
            Return mMemberIssuances
        End Get
        Set(ByVal Value As WIC.FoodInstruments.MemberIssuanceList)
            mMemberIssuances = Value
        End Set
    End Property


    ''' <summary>
    ''' Serializes the dataset through XmlSerializer into memory, then decodes the bytes as UTF-8
    ''' text.
    ''' </summary>
    Private Function dsToString(ByVal ds As DataSet) As String

        Using stream As IO.MemoryStream = New IO.MemoryStream()

            Using writer As IO.StreamWriter = New IO.StreamWriter(stream)

                Dim x As New XmlSerializer(GetType(DataSet))

                x.Serialize(writer, ds)
                Return System.Text.Encoding.UTF8.GetString(stream.ToArray)

            End Using
        End Using
    End Function

    ''' <summary>
    ''' The XML is first read into an untyped DataSet and then merged into a new
    ''' ds_uspGetParticipantsForBatch, which copies its tables into the typed schema, matching
    ''' tables by name.
    ''' </summary>
    Private Function stringToDS(ByVal xmlData As String) As ds_uspGetParticipantsForBatch

        Dim stream As IO.StringReader = New IO.StringReader(xmlData)

        'This is the baseclass untyped dataset
        Dim ds As DataSet = New DataSet()
        ds.ReadXml(stream)

        'create a typed dataset
        Dim outDS As ds_uspGetParticipantsForBatch = New ds_uspGetParticipantsForBatch()
        outDS.Merge(ds)

        Return outDS

    End Function


    Public Property SQLDebug() As String
        Get
            Return mSQLDebug
        End Get
        Set(ByVal value As String)
            mSQLDebug = value
        End Set
    End Property


End Class
