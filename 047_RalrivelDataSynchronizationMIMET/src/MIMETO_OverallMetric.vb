' Holds the figures for one synchronization run as a business object. The constructor calls
' InitObject, which loads the field mappings into FieldValues and resets every backing field to an
' empty string, zero or Nothing. CreatedDate wraps a nullable field in a non-nullable property.
' Duration is computed on each read from StartDateTime and EndDateTime. Verify has an empty body,
' so this class adds no checks of its own.
Imports DRALENIA.BPDS
Imports Ralrivel.DataSynchronizationMIMETO.Mapping
''' <summary>
''' Metrics for one synchronization run: the machine and user, start and end times, and the record
''' and conflict counts.
''' </summary>
<Serializable()> _
Public Class MIMETO_OverallMetric
    Inherits BusinessObject

#Region " Variables "
    Private mMachineName As String
    Private mTypeOfSynchronization As String
    Private mStartDateTime As Nullable(Of Date) = Nothing
    Private mUserID As String
    Private mEndDateTime As Nullable(Of Date) = Nothing
    Private mID As Integer
    Private mDataSyncType As String
    ''' <summary>
    ''' Kept nullable so an unset creation date can be told apart internally, although the public
    ''' property hides that difference.
    ''' </summary>
    Private mCreatedDate As Nullable(Of DateTime) = Nothing
    Private mRecordVolume As Integer
    Private mRecordConflicts As Integer
    Private mMACAddress As String
#End Region

#Region "Properties"
    Public Property MachineName As String
        Get
            Return mMachineName
        End Get
        Set(value As String)
            mMachineName = value
        End Set
    End Property
    Public Property TypeOfSynchronization As String
        Get
            Return mTypeOfSynchronization
        End Get
        Set(value As String)
            mTypeOfSynchronization = value
        End Set
    End Property
    ''' <summary>
    ''' Start and end stay Nothing until set. While either is unset, Duration is Nothing.
    ''' </summary>
    Public Property StartDateTime As Nullable(Of Date)
        Get
            Return mStartDateTime
        End Get
        Set(value As Nullable(Of Date))
            mStartDateTime = value
        End Set
    End Property
    Public Property UserID As String
        Get
            Return mUserID
        End Get
        Set(value As String)
            mUserID = value
        End Set
    End Property
    Public Property EndDateTime As Nullable(Of Date)
        Get
            Return mEndDateTime
        End Get
        Set(value As Nullable(Of Date))
            mEndDateTime = value
        End Set
    End Property
    Public Property ID As Integer
        Get
            Return mID
        End Get
        Set(value As Integer)
            mID = value
        End Set
    End Property
    Public Property DataSyncType As String
        Get
            Return mDataSyncType
        End Get
        Set(value As String)
            mDataSyncType = value
        End Set
    End Property
    ''' <summary>
    ''' Reads as the default Date value while unset, so callers cannot tell an unset date from one
    ''' set to that value.
    ''' </summary>
    Public Property CreatedDate As Date
        Get
            Return mCreatedDate.GetValueOrDefault()
        End Get
        Set(value As Date)
            mCreatedDate = value
        End Set
    End Property
    Public Property RecordVolume As Integer
        Get
            Return mRecordVolume
        End Get
        Set(value As Integer)
            mRecordVolume = value
        End Set
    End Property
    Public Property RecordConflicts As Integer
        Get
            Return mRecordConflicts
        End Get
        Set(value As Integer)
            mRecordConflicts = value
        End Set
    End Property
    Public Property MACAddress As String
        Get
            Return mMACAddress
        End Get
        Set(value As String)
            mMACAddress = value
        End Set
    End Property
    ''' <summary>
    ''' Elapsed time from start to end with the milliseconds part removed. Start 10:00:00.200 and
    ''' end 10:01:05.950 give 00:01:05.750, which is reported as 00:01:05. Any exception also yields
    ''' Nothing.
    ''' </summary>
    Public ReadOnly Property Duration As Nullable(Of TimeSpan)
        Get
            Try
                ' Both bounds must hold values. The CDate conversions below rely on this check,
                ' because converting an empty Nullable would throw.
                If StartDateTime IsNot Nothing AndAlso EndDateTime IsNot Nothing Then
                    Dim diff As TimeSpan
                    ' End minus start. If the end is before the start, the span is negative.
                    diff = CDate(EndDateTime) - CDate(StartDateTime)
                    ' For a negative span Milliseconds is negative, so adding its negation still
                    ' trims toward zero: -00:00:02.300 becomes -00:00:02.
                    Dim diffms = New TimeSpan(0, 0, 0, 0, -diff.Milliseconds)
                    ' Only the millisecond component is cancelled, so ticks finer than a
                    ' millisecond stay in the result. For example, 00:01:05.7504 becomes
                    ' 00:01:05.0004.
                    Return diff.Add(diffms)
                End If
                Return Nothing
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property
#End Region

    Public Sub New()
        ' InitObject runs here, so mappings and defaults are in place before any property is read.
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' FieldMappings has to be assigned first, because the next line loads FieldValues from it.
        FieldMappings = MIMETOOverallMetricMapping.GetMappings
        FieldValues.Load(FieldMappings)
        ' Text fields start as empty strings rather than Nothing, so reading them straight after
        ' construction gives "" and not Nothing.
        mMachineName = ""
        mTypeOfSynchronization = ""
        mStartDateTime = Nothing
        mUserID = ""
        mEndDateTime = Nothing
        mID = 0
        mDataSyncType = ""
        mCreatedDate = Nothing
        mRecordVolume = 0
        mRecordConflicts = 0
        mMACAddress = ""
        mID = 0
    End Sub

    ''' <summary>
    ''' The body is empty, so no combination of values is rejected here.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub
End Class
