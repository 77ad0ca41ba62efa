' Holds one anthropometric measurement for a participant: length in whole inches plus eighths,
' weight in pounds plus ounces, position, BMI, percentage gained, measurement source and a
' plotting flag, with audit fields. InitObject loads the AnthropContactMapping mappings and resets
' every field, so strings start empty and numbers at zero. BodyMassIndex and the read-only
' Description properties treat a zero length or a zero total weight as not recorded and report
' "Unknown" instead of the number. Verify only requires a measurement date.
' SetMeasurementSourceDescriptionFromDic fills the source description from a code dictionary
' supplied by the caller.
Imports System.Text
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Rule
Imports DRALENIA.BPDS.Base
Imports WIC.Common

Public Class AnthropContact
    Inherits BusinessObject

#Region " Local Variables and Properties "

    Private mStateWicId As String
    Private mMeasurementDate As Date
    Private mAgeAtMeasurement As String
    Private mCertificationStartDate As Date
    ''' <summary>
    ''' Length is split into whole inches and an Integer count of eighths, and weight into pounds
    ''' and ounces. The Description properties below treat zero as not measured.
    ''' </summary>
    Private mLengthInches As Integer
    Private mLengthEighths As Integer
    Private mWasRecumbent As Boolean
    Private mWeightPounds As Integer
    Private mWeightOunces As Integer
    Private mIncorrectReasonCode As String
    Private mIncorrectReasonDescription As String
    Private mWicStatusCode As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    Private mUpdateRecordCode As String
    Private mBodyMassIndex As String
    Private mMeasurementPosition As String
    Private mPercentageGained As String
    Private mMeasurementSource As String
    Private mMeasurementSourceDescription As String
    Private mDoNotPlot As Boolean

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property


#Region " Properties based on Dev Drivers 508 xls"


    Public Property MeasurementPosition() As String
        Get
            Return mMeasurementPosition
        End Get
        Set(ByVal Value As String)
            mMeasurementPosition = Value
        End Set
    End Property

    Public Property BodyMassIndex() As String
        Get
            ' LengthInches 0 gives "Unknown" regardless of weight, and so do 0 pounds with 0
            ' ounces. With 20 inches, 0 pounds and 5 ounces, the stored string is returned. The
            ' getter never computes a BMI itself; the setter stores whatever it is given.
            If mLengthInches = 0 OrElse (mWeightPounds = 0 AndAlso mWeightOunces = 0) Then
                Return "Unknown"
            Else
                Return mBodyMassIndex
            End If
        End Get
        Set(ByVal Value As String)
            mBodyMassIndex = Value
        End Set
    End Property

    Public Property MeasurementDate() As Date
        Get
            Return mMeasurementDate
        End Get
        Set(ByVal Value As Date)
            mMeasurementDate = Value
        End Set
    End Property

    Public Property AgeAtMeasurement() As String
        Get
            Return mAgeAtMeasurement
        End Get
        Set(ByVal Value As String)
            mAgeAtMeasurement = Value
        End Set
    End Property

    Public Property CertificationStartDate() As Date
        Get
            Return mCertificationStartDate
        End Get
        Set(ByVal Value As Date)
            mCertificationStartDate = Value
        End Set
    End Property

    Public Property LengthInches() As Integer
        Get
            Return mLengthInches
        End Get
        Set(ByVal Value As Integer)
            mLengthInches = Value
        End Set
    End Property

    Public Property LengthEighths() As Integer
        Get
            Return mLengthEighths
        End Get
        Set(ByVal Value As Integer)
            mLengthEighths = Value
        End Set
    End Property

    Public Property WasRecumbent() As Boolean
        Get
            Return mWasRecumbent
        End Get
        Set(ByVal Value As Boolean)
            mWasRecumbent = Value
        End Set
    End Property

    Public Property WeightPounds() As Integer
        Get
            Return mWeightPounds
        End Get
        Set(ByVal Value As Integer)
            mWeightPounds = Value
        End Set
    End Property

    Public Property WeightOunces() As Integer
        Get
            Return mWeightOunces
        End Get
        Set(ByVal Value As Integer)
            mWeightOunces = Value
        End Set
    End Property

    Public Property IncorrectReasonCode() As String
        Get
            Return mIncorrectReasonCode
        End Get
        Set(ByVal Value As String)
            mIncorrectReasonCode = Value
        End Set
    End Property

    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal Value As String)
            mWicStatusCode = Value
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

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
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

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property


#End Region

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
        End Set
    End Property

    Public Property IncorrectReasonDescription() As String
        Get
            Return mIncorrectReasonDescription
        End Get
        Set(ByVal Value As String)
            mIncorrectReasonDescription = Value
        End Set
    End Property

    Public Property PercentageGained() As String
        Get
            Return mPercentageGained
        End Get
        Set(ByVal Value As String)
            mPercentageGained = Value
        End Set
    End Property

    ''' <summary>
    ''' Zero inches reads as not measured, so this returns "Unknown"; a value of 24 returns "24".
    ''' </summary>
    Public ReadOnly Property LengthInchesDescription() As String
        Get
            If (mLengthInches = 0) Then
                Return "Unknown"
            Else
                Return mLengthInches.ToString
            End If
        End Get
    End Property

    Public ReadOnly Property LengthEighthsDescription() As String
        Get
            ' Tests the inches field, not the eighths: 0 inches with 3 eighths reports "Unknown",
            ' while 24 inches with 0 eighths reports "0".
            If (mLengthInches = 0) Then
                Return "Unknown"
            Else
                Return mLengthEighths.ToString

            End If

        End Get
    End Property

    Public ReadOnly Property WeightPoundsDescription() As String
        Get

            ' Reports "Unknown" only when both parts are zero; 0 pounds with 6 ounces reports "0"
            ' here and keeps the weight known.
            If (mWeightPounds = 0 AndAlso mWeightOunces = 0) Then
                Return "Unknown"
            Else
                Return mWeightPounds.ToString
            End If

        End Get
    End Property

    Public ReadOnly Property WeightOuncesDescription() As String
        Get

            ' Uses the same both-zero test as WeightPoundsDescription, so the pair shows "Unknown"
            ' together or numbers together.
            If (mWeightPounds = 0 AndAlso mWeightOunces = 0) Then
                Return "Unknown"
            Else
                Return mWeightOunces.ToString
            End If

        End Get
    End Property

    Public Property MeasurementSource() As String
        Get
            ' Trimmed on both read and write, so the value used as a dictionary key in
            ' SetMeasurementSourceDescriptionFromDic carries no surrounding spaces.
            Return mMeasurementSource.Trim()
        End Get
        Set(ByVal value As String)
            mMeasurementSource = value.Trim()
        End Set
    End Property

    Public Property MeasurementSourceDescription() As String
        Get
            Return mMeasurementSourceDescription
        End Get
        Set(ByVal value As String)
            mMeasurementSourceDescription = value
        End Set
    End Property

    Public Property DoNotPlot() As Boolean
        Get
            Return mDoNotPlot
        End Get
        Set(ByVal value As Boolean)
            mDoNotPlot = value
        End Set
    End Property

    Public ReadOnly Property PlotDescription() As String
        Get
            ' Shows "No" only for measurements flagged not to plot; plotted ones show an empty
            ' string rather than "Yes".
            If mDoNotPlot Then
                Return "No"
            Else
                Return ""
            End If
        End Get
    End Property

#End Region

#Region " Construction "

    Public Sub New()
    End Sub

    Protected Overrides Sub InitObject()
        ' Mappings are assigned before FieldValues loads them.
        FieldMappings = Mapping.AnthropContactMapping.GetMappings()
        Me.FieldValues.Load(FieldMappings)

        ' Every string field starts as String.Empty, including mMeasurementSource. The
        ' MeasurementSource getter and the dictionary lookup both call Trim on that field.
        Me.mStateWicId = String.Empty
        Me.mMeasurementDate = Nothing
        Me.mCertificationStartDate = Nothing
        Me.mLengthInches = Nothing
        Me.mLengthEighths = Nothing
        Me.mWasRecumbent = Nothing
        ' Nothing gives 0 for the Integer fields, which BodyMassIndex and the Description
        ' properties read as an unknown measurement.
        Me.mWeightPounds = Nothing
        Me.mWeightOunces = Nothing
        Me.mIncorrectReasonCode = String.Empty
        Me.mWicStatusCode = String.Empty
        Me.mCreateUserId = String.Empty
        Me.mCreateDate = Nothing
        Me.mModifyUserId = String.Empty
        Me.mModifyDate = Nothing
        Me.mUpdateRecordCode = String.Empty
        Me.mMeasurementPosition = String.Empty
        Me.mAgeAtMeasurement = String.Empty
        Me.mIncorrectReasonDescription = String.Empty
        Me.mPercentageGained = String.Empty
        Me.mBodyMassIndex = String.Empty
        Me.mMeasurementSource = String.Empty
        Me.mMeasurementSourceDescription = String.Empty
        Me.mDoNotPlot = Nothing
    End Sub

#End Region

#Region " Public Methods "

    ' Purpose: Used by validations.
    Public Overrides Sub Verify()
        Dim resourceMgr As New Common.ResourceManager
        BrokenRules.Clear()

        ' An unset MeasurementDate still holds Date.MinValue, the Nothing value for Date. It is
        ' reported as a required field using template 10032 with its label filled in.
        If Me.MeasurementDate = Nothing Then BrokenRules.Add(Rule.LevelTypeEnum.Save, resourceMgr.GetString(10032).Replace("{Control Label}", "Measurement Date"), "", "Measurement Date")

        resourceMgr = Nothing
    End Sub


    ' Purpose: Sets the MeasurementSourceDescription
    Public Sub SetMeasurementSourceDescriptionFromDic(ByVal dicMeasurementSources As Dictionary(Of String, String))
        Dim description As String = ""
        ' TryGetValue writes Nothing into description when the trimmed code is absent, so the
        ' check below turns a missing code into an empty description. A code that is found copies
        ' its dictionary text.
        dicMeasurementSources.TryGetValue(mMeasurementSource.Trim(), description)
        If Not description Is Nothing Then
            mMeasurementSourceDescription = description
        Else
            mMeasurementSourceDescription = ""
        End If
    End Sub
#End Region
End Class
