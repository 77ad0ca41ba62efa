''' <summary>
''' Represents common fields in the BankReconciliationStatus object
''' </summary>
Public Class BankReconciliationItem
    Inherits DRALENIA.BPDS.BusinessObject

    Private mReportingPeriod As String
    Private mProgramCode As String
    Private mAmountPaid As Decimal
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

    Public Property ReportingPeriod() As String
        Get
            Return mReportingPeriod
        End Get
        Set(ByVal Value As String)
            mReportingPeriod = Value
        End Set
    End Property

    Public Property ProgramCode() As String
        Get
            Return mProgramCode
        End Get
        Set(ByVal Value As String)
            mProgramCode = Value
        End Set
    End Property

    Public Property AmountPaid() As Decimal
        Get
            Return mAmountPaid
        End Get
        Set(ByVal Value As Decimal)
            mAmountPaid = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            ' The value is stored trimmed, so " jdoe " is kept as "jdoe"; assigning Nothing raises
            ' a NullReferenceException because Trim is called on it.
            mCreateUserId = value.Trim
        End Set
    End Property

    Public Property CreateDTTM() As Date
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
            ' Like CreateUserId, the value is trimmed before it is stored, so setting Nothing
            ' throws instead of clearing the field.
            mModifyUserId = Value.Trim
        End Set
    End Property

    Public Property ModifyDTTM() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

    Public Sub New()
        ' Runs InitObject so the field mappings and defaults are in place before any property is
        ' read or set.
        InitObject()
    End Sub

    Protected Overloads Overrides Sub InitObject()
        ' The mappings must be assigned before FieldValues.Load, which reads the FieldMappings
        ' just set.
        MyBase.FieldMappings = Mapping.BankReconciliationItemMapping.GetMappings
        FieldValues.Load(FieldMappings)

        ' Program code and reporting period start as "" rather than Nothing; the user ids are not
        ' set here and stay Nothing until assigned.
        mProgramCode = ""
        ' Assigning Nothing to a Decimal gives 0D, so a new item reports an amount paid of zero.
        mAmountPaid = Nothing
        mReportingPeriod = ""

    End Sub

    ''' <summary>
    ''' Empty, so no field is checked when Verify is called.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class
