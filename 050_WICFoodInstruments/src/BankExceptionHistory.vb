''' <summary>
''' One archived state of a bank exception (a row of BankExceptionHistory): the exception's
''' columns and audit fields as they stood when the action in ActionID (edit, post, swap) was
''' taken, and for a post the benefit it was posted to (SerialNoPostedTo).
''' </summary>
<Serializable()> _
Public Class BankExceptionHistory
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' Holds one BankExceptionHistory row in private fields behind plain properties, with no logic
    ''' beyond field storage. It carries two sets of audit fields: the Archived ones hold the
    ''' exception's own audit values, and the unprefixed ones belong to the history row itself. The
    ''' constructor runs InitObject, which loads the column mappings and resets every field to its
    ''' empty value. BankException.CreateBankExceptionHistoryObject fills the exception columns and
    ''' the Archived fields and leaves the ID, SerialNoPostedTo and the row's own audit fields for
    ''' the caller.
    ''' </summary>
    Private mBankExceptionHistoryID As Integer
    ''' <summary>
    ''' Numeric action code kept as text; BankException writes the enum's integer value converted to
    ''' a string.
    ''' </summary>
    Private mActionID As String
    Private mLOGID As Integer
    Private mSERIALNO As String
    ''' <summary>
    ''' Set only for a post; BankException's copy leaves it empty.
    ''' </summary>
    Private mSerialNoPostedTo As String
    Private mPAIDDATE As Date
    Private mPAIDAMT As Decimal
    Private mREJECTIONDATE As Date
    Private mREJECTIONCODE As String
    Private mPRESENTMENTAMT As Decimal
    Private mSTAMPNUMBER As String
    Private mERRORMSGID As String
    Private mPROGRAMCODE As String
    Private mPAIDIND As String
    Private mREAPPLYIND As String
    Private mBankFileName As String
    Private mConsignmentMachineId As String
    ''' <summary>
    ''' The source exception's audit values, kept apart so the history row can carry its own audit
    ''' fields below.
    ''' </summary>
    Private mArchivedCREATEUSERID As String
    Private mArchivedCREATEDTTM As Date
    Private mArchivedMODIFYUSERID As String
    Private mArchivedMODIFYDTTM As Date
    ''' <summary>
    ''' Audit fields of the history row itself, not of the archived exception.
    ''' </summary>
    Private mCREATEUSERID As String
    Private mCreateDate As Date
    Private mMODIFYUSERID As String
    Private mModifyDate As Date
    ''' <summary>
    ''' Copied from the exception by BankException, which starts its own Active at "Y".
    ''' </summary>
    Private mActive As String

    Public Property BankExceptionHistoryID() As Integer
        Get
            Return mBankExceptionHistoryID
        End Get
        Set(ByVal Value As Integer)
            mBankExceptionHistoryID = Value
        End Set
    End Property

    Public Property ActionID() As String
        Get
            Return mActionID
        End Get
        Set(ByVal Value As String)
            mActionID = Value
        End Set
    End Property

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

    Public Property SerialNoPostedTo() As String
        Get
            Return mSerialNoPostedTo
        End Get
        Set(ByVal Value As String)
            mSerialNoPostedTo = Value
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

    ''' <summary>
    ''' Copied as text, so it keeps whatever the exception held, including "".
    ''' </summary>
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

    Public Property ArchivedCREATEUSERID() As String
        Get
            Return mArchivedCREATEUSERID
        End Get
        Set(ByVal Value As String)
            mArchivedCREATEUSERID = Value
        End Set
    End Property

    ''' <summary>
    ''' A copied exception create date that was never set arrives as Date.MinValue, not a null.
    ''' </summary>
    Public Property ArchivedCREATEDTTM() As Date
        Get
            Return mArchivedCREATEDTTM
        End Get
        Set(ByVal Value As Date)
            mArchivedCREATEDTTM = Value
        End Set
    End Property

    Public Property ArchivedMODIFYUSERID() As String
        Get
            Return mArchivedMODIFYUSERID
        End Get
        Set(ByVal Value As String)
            mArchivedMODIFYUSERID = Value
        End Set
    End Property

    Public Property ArchivedMODIFYDTTM() As Date
        Get
            Return mArchivedMODIFYDTTM
        End Get
        Set(ByVal Value As Date)
            mArchivedMODIFYDTTM = Value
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

    Public Property Active() As String
        Get
            Return mActive
        End Get
        Set(ByVal Value As String)
            mActive = Value
        End Set
    End Property

    Public Sub New()
        ' Resets the fields and loads the mappings before the object is used.
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' The mappings must be assigned before FieldValues.Load, which loads from them.
        FieldMappings = WIC.FoodInstruments.Mapping.BankExceptionHistoryMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' Zero until a value is assigned; nothing in this class sets it.
        mBankExceptionHistoryID = 0
        ' Empty until the creating exception writes the action code.
        mActionID = ""
        mLOGID = 0
        mSERIALNO = ""
        mSerialNoPostedTo = ""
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
        mArchivedCREATEUSERID = ""
        ' Nothing for a Date is Date.MinValue, so unset archived dates read as the year-1 date.
        mArchivedCREATEDTTM = Nothing
        mArchivedMODIFYUSERID = ""
        mArchivedMODIFYDTTM = Nothing
        mCREATEUSERID = ""
        ' The row's own create and modify dates also start at Date.MinValue; nothing here sets
        ' them.
        mCreateDate = Nothing
        mMODIFYUSERID = ""
        mModifyDate = Nothing
        ' Starts empty, unlike BankException's "Y"; the copy from an exception overwrites it with
        ' that exception's value.
        mActive = ""
    End Sub

    Public Overrides Sub Verify()
    End Sub
End Class
