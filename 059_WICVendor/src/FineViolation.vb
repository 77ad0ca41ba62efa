' Holds one row that ties a FineID to a ViolationID. Each row has its own id, an occurrence
' number, a subsequent period, a Decimal fine amount and create and modify audit stamps. The
' constructor calls InitObject, so a new instance already has FineViolationsMapping attached,
' FieldValues loaded and every field blanked. Verify is empty.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping

Public Class FineViolation

    Inherits BusinessObject

#Region " Accessors "

    Private mFineViolationID As Integer
    Public Property FineViolationID() As Integer
        Get
            Return mFineViolationID
        End Get
        Set(ByVal Value As Integer)
            mFineViolationID = Value
        End Set
    End Property

    Private mFineID As Integer
    Public Property FineID() As Integer
        Get
            Return mFineID
        End Get
        Set(ByVal Value As Integer)
            mFineID = Value
        End Set
    End Property

    Private mViolationID As Integer
    Public Property ViolationID() As Integer
        Get
            Return mViolationID
        End Get
        Set(ByVal Value As Integer)
            mViolationID = Value
        End Set
    End Property

    Private mOccurrence As Integer
    Public Property Occurrence() As Integer
        Get
            Return mOccurrence
        End Get
        Set(ByVal Value As Integer)
            mOccurrence = Value
        End Set
    End Property

    Private mSubsequentPeriod As Integer
    Public Property SubsequentPeriod() As Integer
        Get
            Return mSubsequentPeriod
        End Get
        Set(ByVal Value As Integer)
            mSubsequentPeriod = Value
        End Set
    End Property

    ''' <summary>
    ''' Decimal, so a fractional amount such as 25.50 is kept exactly, whereas Fine.ReceivedAmount
    ''' is an Integer.
    ''' </summary>
    Private mFineAmount As Decimal
    Public Property FineAmount() As Decimal
        Get
            Return mFineAmount
        End Get
        Set(ByVal Value As Decimal)
            mFineAmount = Value
        End Set
    End Property

    Private mCreateUserID As String
    Public Property CreateUserID() As String
        Get
            Return mCreateUserID
        End Get
        Set(ByVal Value As String)
            mCreateUserID = Value
        End Set
    End Property

    Private mCreateDttm As DateTime
    Public Property CreateDttm() As DateTime
        Get
            Return mCreateDttm
        End Get
        Set(ByVal Value As DateTime)
            mCreateDttm = Value
        End Set
    End Property

    Private mModifyUserID As String
    Public Property ModifyUserID() As String
        Get
            Return mModifyUserID
        End Get
        Set(ByVal Value As String)
            mModifyUserID = Value
        End Set
    End Property

    Private mModifyDttm As DateTime
    Public Property ModifyDttm() As DateTime
        Get
            Return mModifyDttm
        End Get
        Set(ByVal Value As DateTime)
            mModifyDttm = Value
        End Set
    End Property

#End Region

#Region " Construction "

    ''' <summary>
    ''' Running InitObject here means callers get mapped, blank-initialised objects straight from
    ''' New.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

#End Region

#Region " Methods "

    Protected Overrides Sub InitObject()

        ' The mapping class used here is FineViolationsMapping (plural), and FieldValues.Load has
        ' to come after the assignment because it reads MyBase.FieldMappings.
        MyBase.FieldMappings = FineViolationsMapping.GetMappings()
        FieldValues.Load(MyBase.FieldMappings)

        mFineViolationID = 0
        mFineID = 0
        mViolationID = 0
        mOccurrence = 0
        mSubsequentPeriod = 0
        ' Nothing for a Decimal is 0D, so FineAmount starts at zero, and a zero amount reads the
        ' same as one never set.
        mFineAmount = Nothing
        mCreateUserID = ""
        ' Both audit dates start at DateTime.MinValue, the value to test for when checking whether
        ' a timestamp has been filled in.
        mCreateDttm = DateTime.MinValue
        mModifyUserID = ""
        mModifyDttm = DateTime.MinValue

    End Sub

    ''' <summary>
    ''' The empty body means Verify accepts any occurrence, period or amount, including zero or
    ''' negative values.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
