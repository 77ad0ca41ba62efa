' TransferHistory records one move between a pair of agencies and clinics, with an effective date
' and time and audit fields. Three setters trim their input. Verify rebuilds BrokenRules, adding
' one error with the same resource message for each required field that is blank or unset.
' InitObject binds TransferHistoryMapping, loads FieldValues, and resets every field to "" or
' Date.MinValue, exactly the values Verify treats as missing.
Imports System
Imports WIC.Common
Imports WIC.Participant.Mapping

Public Class TransferHistory
    Inherits DRALENIA.BPDS.BusinessObject

    Private mStateWicId As String
    Private mEffectiveDate As Date
    ''' <summary>
    ''' The effective time is kept as text beside the date; Verify only requires it to be non-blank
    ''' and checks no format.
    ''' </summary>
    Private mEffectiveTime As String
    Private mFromAgencyId As String
    Private mToAgencyId As String
    Private mFromClinicId As String
    Private mToClinicId As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date


    ''' <summary>
    '''   State Wic Id.
    ''' </summary>
    ''' <value>String</value>
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            ' Trimming stores "  " as "". A Nothing value throws NullReferenceException because
            ' Trim is called on it.
            mStateWicId = Value.Trim
        End Set
    End Property

    ''' <summary>
    '''   Effective Date.
    ''' </summary>
    ''' <value>Date</value>
    Public Property EffectiveDate() As Date
        Get
            Return mEffectiveDate
        End Get
        Set(ByVal Value As Date)
            mEffectiveDate = Value
        End Set
    End Property

    ''' <summary>
    '''   Effective Time.
    ''' </summary>
    ''' <value>String</value>
    Public Property EffectiveTime() As String
        Get
            Return mEffectiveTime
        End Get
        Set(ByVal Value As String)
            mEffectiveTime = Value
        End Set
    End Property

    ''' <summary>
    '''   From AgencyId
    ''' </summary>
    ''' <value>String</value>
    Public Property FromAgencyId() As String
        Get
            Return mFromAgencyId
        End Get
        Set(ByVal Value As String)
            ' The agency ids are stored as given, and Verify does not require them, unlike the
            ' clinic ids.
            mFromAgencyId = Value
        End Set
    End Property

    ''' <summary>
    '''   To AgencyId
    ''' </summary>
    ''' <value>String</value>
    Public Property ToAgencyId() As String
        Get
            Return mToAgencyId
        End Get
        Set(ByVal Value As String)
            mToAgencyId = Value
        End Set
    End Property

    ''' <summary>
    '''   From ClinicId
    ''' </summary>
    ''' <value>String</value>
    Public Property FromClinicId() As String
        Get
            Return mFromClinicId
        End Get
        Set(ByVal Value As String)
            mFromClinicId = Value
        End Set
    End Property

    ''' <summary>
    '''   To ClinicId
    ''' </summary>
    ''' <value>String</value>
    Public Property ToClinicId() As String
        Get
            Return mToClinicId
        End Get
        Set(ByVal Value As String)
            mToClinicId = Value
        End Set
    End Property

    ''' <summary>
    ''' Create UserID
    ''' </summary>
    ''' <value>String</value>
    Public Property CreateUser() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            ' Trimmed on the way in like StateWicId, so Nothing throws here as well.
            mCreateUserId = Value.Trim
        End Set
    End Property

    ''' <summary>
    ''' Create DateTime
    ''' </summary>
    ''' <value>Date</value>
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Modify UserID
    ''' </summary>
    ''' <value>String</value>
    Public Property ModifyUser() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value.Trim
        End Set
    End Property

    ''' <summary>
    ''' Modify Date
    ''' </summary>
    ''' <value>Date</value>
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

    ''' <summary>
    ''' The constructor does not call InitObject. Verify calls Trim on the string fields, so it
    ''' expects them to be non-Nothing, as InitObject leaves them.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Initializes business object to 
    ''' default values.
    ''' </summary>
    Protected Overrides Sub InitObject()

        FieldMappings = TransferHistoryMapping.GetMappings()
        ' Mappings are assigned before Load because Load reads FieldMappings.
        Me.FieldValues.Load(Me.FieldMappings)

        mStateWicId = ""
        mEffectiveDate = Date.MinValue
        mEffectiveTime = ""
        mFromAgencyId = ""
        mToAgencyId = ""
        mFromClinicId = ""
        mToClinicId = ""
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue

    End Sub
    Public Overrides Sub Verify()
        ' Clearing first makes each call report only the present state; otherwise rules from an
        ' earlier call would remain.
        BrokenRules.Clear()

        ' Every rule below uses the same resource message, so the failing field is told apart only
        ' by the property name passed last.
        Dim rm As New ResourceManager

        ' State Wic Id
        If mStateWicId.Trim = "" Then
            ' Example: StateWicId set to "  " is stored as "" by its setter, so this check adds an
            ' Error rule for "StateWicId".
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, rm.GetString(10426), "", "StateWicId")
        End If

        ' Effective Date
        If mEffectiveDate = Date.MinValue Then
            ' Date.MinValue is what InitObject assigns, so an effective date never set after
            ' InitObject fails here.
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, rm.GetString(10426), "", "EffectiveDate")
        End If

        ' Effective Time
        If mEffectiveTime.Trim = "" Then
            ' The Trim here also catches a time made only of spaces, because the EffectiveTime
            ' setter does not trim.
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, rm.GetString(10426), "", "EffectiveTime")
        End If

        ' From ClinicId
        If mFromClinicId.Trim = "" Then
            ' The checks are independent, so a record with every required field empty gets five
            ' rules from one call.
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, rm.GetString(10426), "", "FromClinicId")
        End If

        ' To ClinicId
        If mToClinicId.Trim = "" Then
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, rm.GetString(10426), "", "ToClinicId")
        End If

    End Sub
End Class
