Option Strict On
Option Explicit On

Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS


''' <summary>
''' One month-end restart row: who started it, when, for which billing month, and whether it was
''' acknowledged.
''' </summary>
Public Class MonthEndRestart
  Inherits BusinessObject
  Private mInitiateDateTime As Date
  ''' <summary>
  ''' The name gives the layout: four-digit year then two-digit month, six characters, matching
  ''' the width in the mapping.
  ''' </summary>
  Private mProcessMonthEndCCYYMM As String
  ''' <summary>
  ''' The mapping allows 10 characters here, against 20 for the audit user fields.
  ''' </summary>
  Private mInitiateUserid As String
  ''' <summary>
  ''' Starts False in InitObject, so a new object reads as not required until set.
  ''' </summary>
  Private mRequiredProcess As Boolean
  Private mProcessName As String
  ''' <summary>
  ''' Held as free text, up to 7 characters in the mapping, not as a Boolean.
  ''' </summary>
  Private mAcknowledgeRestart As String
  Private mProcessDateTime As Date

  ''' <summary>
  ''' The audit user IDs are trimmed in their setters; the other string fields are stored as
  ''' given.
  ''' </summary>
  Private mCreateUserId As String
  Private mCreateDate As Date
  Private mModifyUserId As String
  Private mModifyDate As Date

  '*******************************************************************************
  '   Property:   InitiateDateTime
  '   Descript:   Date Time
  '   Paramters:  None
  '*******************************************************************************
  Public Property InitiateDateTime() As Date
    Get
      Return mInitiateDateTime
    End Get
    Set(ByVal Value As Date)
      mInitiateDateTime = Value
    End Set
  End Property
  '*******************************************************************************
  '   Property:   ProcessMonthEndCCYYMM
  '   Descript:   ProcessMonthEndCCYYMM field (Billing Cycle Month) in BPMONTHENDRESTART
  '   Paramters:  None
  '*******************************************************************************
  Public Property ProcessMonthEndCCYYMM() As String
    Get
      Return mProcessMonthEndCCYYMM
    End Get
    Set(ByVal Value As String)
      mProcessMonthEndCCYYMM = Value
    End Set
  End Property
  '*******************************************************************************
  '   Property:   InitiateUserid
  '   Descript:   Name of user who initatiates the Month End task  e.g UserID
  '   Paramters:  None
  '*******************************************************************************
  Public Property InitiateUserid() As String
    Get
      Return mInitiateUserid
    End Get
    Set(ByVal Value As String)
      mInitiateUserid = Value
    End Set
  End Property
  '*******************************************************************************
  '   Property:   RequiredProcess
  '   Descript:   RequiredProcess field in BPMONTHENDRESTART
  '   Paramters:  None
  '*******************************************************************************
  Public Property RequiredProcess() As Boolean
    Get
      Return mRequiredProcess
    End Get
    Set(ByVal Value As Boolean)
      mRequiredProcess = Value
    End Set
  End Property
  '*******************************************************************************
  '   Property:   ProcessName
  '   Descript:   Name of the process 
  '   Paramters:  None
  '*******************************************************************************
  Public Property ProcessName() As String
    Get
      Return mProcessName
    End Get
    Set(ByVal Value As String)
      mProcessName = Value
    End Set
  End Property
  '*******************************************************************************
  '   Property:   AcknowledgeRestart
  '   Descript:   AcknowledgeRestart field in BPMONTHENDRESTART
  '   Paramters:  None
  '*******************************************************************************
  Public Property AcknowledgeRestart() As String
    Get
      Return mAcknowledgeRestart
    End Get
    Set(ByVal Value As String)
      mAcknowledgeRestart = Value
    End Set
  End Property
  '*******************************************************************************
  '   Property:   ProcessDateTime
  '   Descript:   Date Time
  '   Paramters:  None
  '*******************************************************************************
  Public Property ProcessDateTime() As Date
    Get
      Return mProcessDateTime
    End Get
    Set(ByVal Value As Date)
      mProcessDateTime = Value
    End Set
  End Property
  '*******************************************************************************
  'PROPERTY: CreateUserId
  'PURPOSE: CreateUserId property for table monthend Restart
  ' PARAMETERS: none
  'RETURNS:  none
  '*******************************************************************************
  Public Property CreateUserId() As String
    Get
      Return mCreateUserId
    End Get
    Set(ByVal Value As String)
      ' Trim is called on Value, so assigning Nothing throws NullReferenceException. Surrounding
      ' spaces are dropped, so " abc " is stored as "abc".
      mCreateUserId = Value.Trim
    End Set
  End Property
  '*******************************************************************************
  'PROPERTY: CreateDTTM
  'PURPOSE:  monthendrestartCreateDTTM property 
  ' PARAMETERS: none
  'RETURNS:  none
  '*******************************************************************************
  Public Property CreateDTTM() As DateTime
    Get
      Return mCreateDate
    End Get
    Set(ByVal Value As DateTime)
      mCreateDate = Value
    End Set
  End Property

  '*******************************************************************************
  'PROPERTY: ModifyUserId
  'PURPOSE: ModifyUserId property for table monthend Restart
  ' PARAMETERS: none
  'RETURNS:  none
  '*******************************************************************************
  Public Property ModifyUserId() As String
    Get
      Return mModifyUserId
    End Get
    Set(ByVal Value As String)
      ' Same rule as CreateUserId: Nothing throws, and padding is removed before storing.
      mModifyUserId = Value.Trim
    End Set
  End Property
  '*******************************************************************************
  'PROPERTY: ModifyDTTM
  'PURPOSE:  monthendrestartModifyDTTM property 
  ' PARAMETERS: none
  'RETURNS:  none
  '*******************************************************************************
  Public Property ModifyDTTM() As DateTime
    Get
      Return mModifyDate
    End Get
    Set(ByVal Value As DateTime)
      mModifyDate = Value
    End Set
  End Property
  '*******************************************************************************
  '   Proc:           New
  '*******************************************************************************
  Public Sub New()
    MyBase.New()
    ' The constructor runs InitObject itself, so every new instance starts with its mappings
    ' loaded and its fields reset.
    InitObject()
  End Sub

  Protected Overrides Sub InitObject()
    ' FieldMappings must be assigned before FieldValues.Load, which is given this mapping set.
    FieldMappings = WIC.BatchProcess.Mapping.MonthEndRestartMapping.GetMappings()
    FieldValues.Load(FieldMappings)
    ' Date fields start at Date.MinValue rather than Nothing, because Date is a value type.
    mInitiateDateTime = Date.MinValue
    ' String fields start as empty strings, so reading one on a new object never returns
    ' Nothing.
    mProcessMonthEndCCYYMM = ""
    mInitiateUserid = ""
    mRequiredProcess = False
    mProcessName = ""
    mAcknowledgeRestart = ""
    mProcessDateTime = Date.MinValue
    '   BO specific fields
    mCreateUserId = String.Empty
    mCreateDate = Date.MinValue
    mModifyUserId = String.Empty
    mModifyDate = Date.MinValue
  End Sub

  '*******************************************************************************
  '   Proc:   Verify
  '   Descript:   To perform verification on all of the fields before insert or update
  '               of a record
  '*******************************************************************************
  Public Overrides Sub Verify()
    'No verification criteria.
  End Sub

End Class
