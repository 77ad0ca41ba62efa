' Holds one row of a cashed-exceptions listing: agency and clinic, serial number, void and stolen
' details, and the paid amount and dates. InitObject loads the field mappings from
' CashedExceptionsListItemMapping into FieldValues and resets the backing fields. The properties
' are plain get/set wrappers with no checks. The constructor runs only the base constructor and
' does not call InitObject itself.
Imports DRALENIA.BPDS

Public Class CashedExceptionsListItem
    Inherits BusinessObject


#Region "Constructor"
    Public Sub New()

        'Call base class constructor
        MyBase.New()
    End Sub
#End Region

#Region "Properties"
    Private mAgencyId As String
    Private mAgencyName As String
    Private mClinicId As String
    Private mSerialNumber As String
    Private mVoidCode As String
    Private mStateWicId As String
    Private mFoodInstrumentType As String
    Private mPaidAmount As Double
    ''' <summary>
    ''' Date is a value type, so an unset date is Nothing, which means DateTime.MinValue rather than
    ''' a null.
    ''' </summary>
    Private mPaidDate As Date
    Private mVoidDate As Date
    Private mStolenDate As Date
    Private mStaffId As String
    Private mVoidStolenFlag As String
    Private mProgramCode As String
    Private mVoidedReason As String

    Public Property AgencyId As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal value As String)
            mAgencyId = value
        End Set
    End Property

    Public Property AgencyName As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal value As String)
            mAgencyName = value
        End Set
    End Property

    Public Property ClinicId As String
        Get
            Return mClinicId
        End Get
        Set(ByVal value As String)
            mClinicId = value
        End Set
    End Property

    Public Property SerialNumber As String
        Get
            Return mSerialNumber
        End Get
        Set(ByVal value As String)
            mSerialNumber = value
        End Set
    End Property

    Public Property VoidCode As String
        Get
            Return mVoidCode
        End Get
        Set(ByVal value As String)
            mVoidCode = value
        End Set
    End Property

    Public Property StateWicId As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property

    Public Property FoodInstrumentType As String
        Get
            Return mFoodInstrumentType
        End Get
        Set(ByVal value As String)
            mFoodInstrumentType = value
        End Set
    End Property

    Public Property PaidAmount As Double
        Get
            Return mPaidAmount
        End Get
        Set(ByVal value As Double)
            mPaidAmount = value
        End Set
    End Property

    Public Property PaidDate As Date
        Get
            Return mPaidDate
        End Get
        Set(ByVal value As Date)
            mPaidDate = value
        End Set
    End Property

    Public Property VoidDate As Date
        Get
            Return mVoidDate
        End Get
        Set(ByVal value As Date)
            mVoidDate = value
        End Set
    End Property

    Public Property StolenDate As Date
        Get
            Return mStolenDate
        End Get
        Set(ByVal value As Date)
            mStolenDate = value
        End Set
    End Property

    Public Property StaffId As String
        Get
            Return mStaffId
        End Get
        Set(ByVal value As String)
            mStaffId = value
        End Set
    End Property

    Public Property VoidStolenFlag As String
        Get
            Return mVoidStolenFlag
        End Get
        Set(ByVal value As String)
            mVoidStolenFlag = value
        End Set
    End Property

    Public Property ProgramCode As String
        Get
            Return mProgramCode
        End Get
        Set(ByVal value As String)
            mProgramCode = value
        End Set
    End Property

    Public Property VoidedReason As String
        Get
            Return mVoidedReason
        End Get
        Set(ByVal value As String)
            mVoidedReason = value
        End Set
    End Property

#End Region
#Region "Methods"
    ''' <summary>
    ''' The mappings must be assigned before FieldValues.Load, which builds its values from them.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.CashedExceptionsListItemMapping.GetMappings()

        'Initialize field values
        FieldValues.Load(FieldMappings)

        ' Strings start empty rather than Nothing, so callers can compare or concatenate them
        ' directly. VoidStolenFlag and ProgramCode are not reset here and stay Nothing until set.
        mAgencyId = ""
        mAgencyName = ""
        mClinicId = ""
        mSerialNumber = ""
        mVoidCode = ""
        mStateWicId = ""
        mFoodInstrumentType = ""
        mPaidAmount = 0.0
        ' Nothing for a Date is DateTime.MinValue, so an unset date can be tested with = Nothing.
        mPaidDate = Nothing
        mVoidDate = Nothing
        mStolenDate = Nothing
        mStaffId = ""
        mVoidedReason = ""

    End Sub

    ''' <summary>
    ''' Verify has no checks, so any combination of values passes.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub
#End Region
End Class
