' Holds one immunization dose record as a business object and checks it in Verify. The record
' keeps a StateWicId, series and vaccine ids, a received date, dose details, onsite and registry
' flags, and audit stamps. InitObject loads ImmunizationDoseItemMapping into FieldValues and
' blanks the members, so a new object fails both the received-date and the vaccine checks until
' those are set. Verify clears BrokenRules and runs its checks in turn, adding an Error entry for
' each one that fails rather than stopping at the first, and turns any exception into one more
' Error entry.
Imports DRALENIA.BPDS
Imports WIC.Participant.Mapping
Imports WIC.Common

Public Class ImmunizationDoseItem
    Inherits BusinessObject

#Region " Member Declarations "

    Private mImmunizationDoseId As Integer
    Private mStateWicId As String
    Private mSeriesId As String
    Private mVaccineId As String
    ''' <summary>
    ''' mReceivedDate and mVaccineId are the only fields Verify checks; the rest are stored without
    ''' rules.
    ''' </summary>
    Private mReceivedDate As Date
    Private mVaccineDose As String
    Private mDoseProvider As String
    ''' <summary>
    ''' Both Boolean flags reset to False, so a new dose reads as not received onsite and not sent
    ''' to the registry.
    ''' </summary>
    Private mIsReceivedOnsite As Boolean
    Private mDoseSerialNumber As String
    ''' <summary>
    ''' mSeriesDose is an Integer and mVaccineDose a String; they are separate fields with no link
    ''' between them.
    ''' </summary>
    Private mSeriesDose As Integer
    Private mIsSentToRegistry As Boolean
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    Private mUpdateRecordCode As String

#End Region

#Region " Property Declarations "

    Public Property ImmunizationDoseId() As Integer
        Get
            Return mImmunizationDoseId
        End Get
        Set(ByVal Value As Integer)
            mImmunizationDoseId = Value
        End Set
    End Property
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property
    Public Property SeriesId() As String
        Get
            Return mSeriesId
        End Get
        Set(ByVal Value As String)
            mSeriesId = Value
        End Set
    End Property
    Public Property VaccineId() As String
        Get
            Return mVaccineId
        End Get
        Set(ByVal Value As String)
            mVaccineId = Value
        End Set
    End Property
    Public Property ReceivedDate() As Date
        Get
            Return mReceivedDate
        End Get
        Set(ByVal Value As Date)
            mReceivedDate = Value
        End Set
    End Property
    Public Property VaccineDose() As String
        Get
            Return mVaccineDose
        End Get
        Set(ByVal Value As String)
            mVaccineDose = Value
        End Set
    End Property
    Public Property DoseProvider() As String
        Get
            Return mDoseProvider
        End Get
        Set(ByVal Value As String)
            mDoseProvider = Value
        End Set
    End Property
    Public Property IsReceivedOnsite() As Boolean
        Get
            Return mIsReceivedOnsite
        End Get
        Set(ByVal Value As Boolean)
            mIsReceivedOnsite = Value
        End Set
    End Property
    Public Property DoseSerialNumber() As String
        Get
            Return mDoseSerialNumber
        End Get
        Set(ByVal Value As String)
            mDoseSerialNumber = Value
        End Set
    End Property
    Public Property SeriesDose() As Integer
        Get
            Return mSeriesDose
        End Get
        Set(ByVal Value As Integer)
            mSeriesDose = Value
        End Set
    End Property
    Public Property IsSentToRegistry() As Boolean
        Get
            Return mIsSentToRegistry
        End Get
        Set(ByVal Value As Boolean)
            mIsSentToRegistry = Value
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

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
        End Set
    End Property

#End Region

#Region " Method Declarations "
    ''' <summary>
    ''' Only hands off to MyBase.New; member defaults are set in InitObject.
    ''' </summary>
    Public Sub New()
        'Call BusinessObjectBase Constructor
        MyBase.New()
    End Sub
    ''' <summary>
    ''' FieldMappings is assigned before FieldValues.Load reads it; reversing the two would load the
    ''' mappings held beforehand.
    ''' </summary>
    Protected Overrides Sub InitObject()
        'Populate Field Mapping
        FieldMappings = ImmunizationDoseItemMapping.GetMappings()
        'Call Default Values
        FieldValues.Load(FieldMappings)

        'Init Member Variables
        mImmunizationDoseId = 0
        mStateWicId = ""
        mSeriesId = ""
        ' Set to "" rather than Nothing, so VaccineId.Trim in Verify runs on a new object without
        ' throwing.
        mVaccineId = ""
        ' Nothing here is Date.MinValue, which the first Verify check treats as a missing date.
        mReceivedDate = Nothing
        mVaccineDose = ""
        mDoseProvider = ""
        mIsReceivedOnsite = False
        mDoseSerialNumber = ""
        mSeriesDose = 0
        mIsSentToRegistry = False
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        mUpdateRecordCode = ""

    End Sub

    'Verify Business Rules and Add Error / Warning / Info to the BrokenRuleCollection
    Public Overrides Sub Verify()
        ' Clearing first means the list holds only what this call finds.
        BrokenRules.Clear()
        Dim resourceMgr As New Common.ResourceManager
        Try
            'If no immunization date then add error
            If ReceivedDate = Nothing Then
                ' The resource text's "{Control Label}" placeholder is replaced with "Received
                ' Date", so the message names the field.
                BrokenRules.Add(Rule.LevelTypeEnum.Error, resourceMgr.GetString(10032D).Replace("{Control Label}", "Received Date"), "", "ReceivedDate")
            End If

            'If Immunization Date is a future date then add error
            If ReceivedDate > Date.Today Then
                ' Date.Today is midnight of the current day and a Date carries a time, so today at
                ' 09:30 is greater and gets flagged, while today at 00:00 passes. An unset date,
                ' Date.MinValue, never exceeds Today, so a missing date gets only the first error.
                BrokenRules.Add(Rule.LevelTypeEnum.Error, resourceMgr.GetString(10121D), "", "ReceivedDate")
            End If

            'If no vaccineId then add error
            If VaccineId.Trim = String.Empty Then
                ' Trim makes a whitespace-only id such as "  " count as empty. A Nothing VaccineId
                ' makes Trim throw, and the Catch then adds ex.Message while keeping any date
                ' errors already added.
                BrokenRules.Add(Rule.LevelTypeEnum.Error, resourceMgr.GetString(10041D).Replace("{Control Label}", "Vaccine ID"), "", "Vaccine")
            End If

        Catch ex As Exception
            ' Exceptions are recorded as errors, not rethrown, so callers see them only in
            ' BrokenRules.
            BrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            resourceMgr = Nothing
        End Try
    End Sub
#End Region

End Class
