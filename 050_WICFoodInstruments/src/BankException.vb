''' <summary>
''' A paid-file record that could not be applied to its food instrument (a row of BANKEXCEPTIONS):
''' written by the bank paid-file process with the reason in ERRORMSGID, then edited, posted to a
''' food instrument, swapped or reapplied. Each change is first archived as a BankExceptionHistory.
''' </summary>
<Serializable()> _
Public Class BankException
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' Holds one BANKEXCEPTIONS row in private fields behind plain properties, and adds Boolean
    ''' views of the two Y/N indicator columns and a read-only QuarantineDate over the create date.
    ''' The constructor runs InitObject, which loads the column mappings into FieldValues and then
    ''' resets every field to its empty value. CreateBankExceptionHistoryObject copies the current
    ''' field values into a new BankExceptionHistory, so it must be called before a change is
    ''' applied if the history is to hold the earlier state. The history object is only built here
    ''' and returned to the caller unsaved.
    ''' </summary>
    Private mLOGID As Integer
    Private mSERIALNO As String
    Private mPAIDDATE As Date
    Private mPAIDAMT As Decimal
    Private mREJECTIONDATE As Date
    Private mREJECTIONCODE As String
    Private mPRESENTMENTAMT As Decimal
    Private mSTAMPNUMBER As String
    Private mERRORMSGID As String
    Private mPROGRAMCODE As String
    ''' <summary>
    ''' Text indicator read by IsPaidIndicator; it starts as the empty string, not "N".
    ''' </summary>
    Private mPAIDIND As String
    ''' <summary>
    ''' Text indicator read by IsReApplyIndicator; like PAIDIND it starts empty.
    ''' </summary>
    Private mREAPPLYIND As String
    Private mBankFileName As String
    Private mConsignmentMachineId As String
    Private mActive As String
    Private mCREATEUSERID As String
    ''' <summary>
    ''' Backs both CreateDate and QuarantineDate, so setting CreateDate also moves the quarantine
    ''' date.
    ''' </summary>
    Private mCreateDate As Date
    Private mMODIFYUSERID As String
    Private mModifyDate As Date

    Public Property LOGID() As Integer
        Get
            Return mLOGID
        End Get
        Set(ByVal Value As Integer)
            mLOGID = Value
        End Set
    End Property

    Public Property SERIALNO() As String
        Get
            Return mSERIALNO
        End Get
        Set(ByVal Value As String)
            mSERIALNO = Value
        End Set
    End Property

    Public Property PAIDDATE() As Date
        Get
            Return mPAIDDATE
        End Get
        Set(ByVal Value As Date)
            mPAIDDATE = Value
        End Set
    End Property

    Public Property PAIDAMT() As Decimal
        Get
            Return mPAIDAMT
        End Get
        Set(ByVal Value As Decimal)
            mPAIDAMT = Value
        End Set
    End Property

    Public Property REJECTIONDATE() As Date
        Get
            Return mREJECTIONDATE
        End Get
        Set(ByVal Value As Date)
            mREJECTIONDATE = Value
        End Set
    End Property

    Public Property REJECTIONCODE() As String
        Get
            Return mREJECTIONCODE
        End Get
        Set(ByVal Value As String)
            mREJECTIONCODE = Value
        End Set
    End Property

    Public Property PRESENTMENTAMT() As Decimal
        Get
            Return mPRESENTMENTAMT
        End Get
        Set(ByVal Value As Decimal)
            mPRESENTMENTAMT = Value
        End Set
    End Property

    Public Property STAMPNUMBER() As String
        Get
            Return mSTAMPNUMBER
        End Get
        Set(ByVal Value As String)
            mSTAMPNUMBER = Value
        End Set
    End Property

    Public Property ERRORMSGID() As String
        Get
            Return mERRORMSGID
        End Get
        Set(ByVal Value As String)
            mERRORMSGID = Value
        End Set
    End Property

    Public Property PROGRAMCODE() As String
        Get
            Return mPROGRAMCODE
        End Get
        Set(ByVal Value As String)
            mPROGRAMCODE = Value
        End Set
    End Property

    Public Property PAIDIND() As String
        Get
            Return mPAIDIND
        End Get
        Set(ByVal Value As String)
            mPAIDIND = Value
        End Set
    End Property

    Public Property REAPPLYIND() As String
        Get
            Return mREAPPLYIND
        End Get
        Set(ByVal Value As String)
            mREAPPLYIND = Value
        End Set
    End Property

    Public Property BankFileName() As String
        Get
            Return mBankFileName
        End Get
        Set(ByVal Value As String)
            mBankFileName = Value
        End Set
    End Property

    Public Property ConsignmentMachineId() As String
        Get
            Return mConsignmentMachineId
        End Get
        Set(ByVal Value As String)
            mConsignmentMachineId = Value
        End Set
    End Property

    Public Property Active() As String
        Get
            Return mActive
        End Get
        Set(ByVal Value As String)
            mActive = Value
        End Set
    End Property

    Public Property CREATEUSERID() As String
        Get
            Return mCREATEUSERID
        End Get
        Set(ByVal Value As String)
            mCREATEUSERID = Value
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

    Public Property MODIFYUSERID() As String
        Get
            Return mMODIFYUSERID
        End Get
        Set(ByVal Value As String)
            mMODIFYUSERID = Value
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

    ''' <summary>PAIDIND as a flag: "Y" when the record was paid, "N" when it was rejected.</summary>
    Public Property IsPaidIndicator() As Boolean
        Get
            ' Any value other than exactly "Y" reads as False, including the empty string
            ' InitObject leaves, so an unset indicator and a rejected one look the same here.
            Return mPAIDIND = "Y"
        End Get
        Set(ByVal Value As Boolean)
            ' Writing through the flag always stores "Y" or "N"; setting False on a new object
            ' turns "" into "N".
            mPAIDIND = If(Value, "Y", "N")
        End Set
    End Property

    ''' <summary>REAPPLYIND as a flag: "Y" when end of month may apply the record again.</summary>
    Public Property IsReApplyIndicator() As Boolean
        Get
            ' Same rule as IsPaidIndicator: only "Y" counts as set, so "" reads as False.
            Return mREAPPLYIND = "Y"
        End Get
        Set(ByVal Value As Boolean)
            mREAPPLYIND = If(Value, "Y", "N")
        End Set
    End Property

    ''' <summary>The date the exception was written (CREATEDTTM), shown as its quarantine date.</summary>
    Public ReadOnly Property QuarantineDate() As Date
        Get
            ' No setter, so the quarantine date changes only through CreateDate.
            Return mCreateDate
        End Get
    End Property

    Public Sub New()
        ' Resets the fields and loads the mappings before the object is used.
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' The mappings must be in place before FieldValues.Load, which loads from them.
        FieldMappings = WIC.FoodInstruments.Mapping.BANKEXCEPTIONMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' Dates set to Nothing become Date.MinValue in Visual Basic, so an unset paid or rejection
        ' date is the year-1 date, not a null.
        mLOGID = 0
        mSERIALNO = ""
        mPAIDDATE = Nothing
        mPAIDAMT = 0
        mREJECTIONDATE = Nothing
        mREJECTIONCODE = ""
        mPRESENTMENTAMT = 0
        mSTAMPNUMBER = ""
        mERRORMSGID = ""
        mPROGRAMCODE = ""
        mPAIDIND = ""
        mREAPPLYIND = ""
        mBankFileName = ""
        mConsignmentMachineId = ""
        ' A new exception starts active.
        mActive = "Y"
        mCREATEUSERID = ""
        mCreateDate = Nothing
        mMODIFYUSERID = ""
        mModifyDate = Nothing
    End Sub

    ''' <summary>
    ''' A history row holding this exception as it stands now, under the given action: its
    ''' columns, its audit fields as the Archived ones, and the action as ActionID.
    ''' </summary>
    Public Function CreateBankExceptionHistoryObject(ByVal ActionID As WIC.Common.Enums.BankExceptionActionID) As BankExceptionHistory
        Dim history As New BankExceptionHistory
        ' The action is stored as the enum's number in text, so a member with value 2 becomes "2".
        history.ActionID = CInt(ActionID).ToString
        history.LOGID = mLOGID
        history.SERIALNO = mSERIALNO
        history.PAIDDATE = mPAIDDATE
        history.PAIDAMT = mPAIDAMT
        history.REJECTIONDATE = mREJECTIONDATE
        history.REJECTIONCODE = mREJECTIONCODE
        history.PRESENTMENTAMT = mPRESENTMENTAMT
        history.STAMPNUMBER = mSTAMPNUMBER
        history.ERRORMSGID = mERRORMSGID
        history.PROGRAMCODE = mPROGRAMCODE
        history.PAIDIND = mPAIDIND
        history.REAPPLYIND = mREAPPLYIND
        history.BankFileName = mBankFileName
        history.ConsignmentMachineId = mConsignmentMachineId
        history.Active = mActive
        ' The exception's own audit fields go into the Archived columns, leaving the history row's
        ' CREATEUSERID, CreateDate, MODIFYUSERID and ModifyDate at the empty values its InitObject
        ' sets; BankExceptionHistoryID and SerialNoPostedTo are also left at 0 and "".
        history.ArchivedCREATEUSERID = mCREATEUSERID
        history.ArchivedCREATEDTTM = mCreateDate
        history.ArchivedMODIFYUSERID = mMODIFYUSERID
        history.ArchivedMODIFYDTTM = mModifyDate
        ' The copy is made from the fields at call time, so later edits to this exception do not
        ' reach it.
        Return history
    End Function

    Public Overrides Sub Verify()
    End Sub
End Class
