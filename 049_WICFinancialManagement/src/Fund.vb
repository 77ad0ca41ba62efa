' Holds one fund's name and classification codes, fiscal-year settings, mailing address, contact
' details, audit stamps and a used flag as a BusinessObject. Building a Fund runs InitObject,
' which loads the fund field mappings into FieldValues and then puts every private field into an
' empty, zero or Date.MinValue state. After that, callers read and write each value through its
' property, and each property only touches its own field. Verify starts from an empty BrokenRules
' list on each call and turns any exception raised inside it into a single error rule rather than
' letting it escape.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Rule
Imports WIC.Common

''' <summary>
''' Fund entity. Each private field has a matching property, and InitObject gives all of them their
''' starting values.
''' </summary>
Public Class Fund:Inherits BusinessObject

#Region "Private Constant"

#End Region

#Region "Private Data Member"

    ''' <summary>
    ''' InitObject assigns every one of these fields, so no String field is left as Nothing once the
    ''' constructor returns.
    ''' </summary>
    Private   mFundId   As   Integer
    Private   mFundName   As   String
    ''' <summary>
    ''' The code fields from here to mFundStatusCode keep whatever text is assigned; nothing in this
    ''' class compares them against a list of allowed codes.
    ''' </summary>
    Private   mFundProgramCode   As   String
    Private   mFundClassCode   As   String
    Private   mFundSubClassCode   As   String
    Private   mFundTypeCode   As   String
    Private   mFiscalYearType   As   String
    Private   mFundStatusCode   As   String
    ''' <summary>
    ''' Unlike the neighbouring code fields this is an Integer, so a period must be given as a
    ''' number rather than as text.
    ''' </summary>
    Private   mBeginFiscalPeriod   As   Integer
    ''' <summary>
    ''' The address parts are separate strings, and StateCode and ZipCode are text as well, so
    ''' leading zeros are kept exactly as typed.
    ''' </summary>
    Private   mAddress1   As   String
    Private   mAddress2   As   String
    Private   mCity   As   String
    Private   mStateCode   As   String
    Private   mZipCode   As   String
    Private   mContactSalutation   As   String
    Private   mContactFirstName   As   String
    Private   mContactLastName   As   String
    Private   mTelephoneNumber   As   String
    ''' <summary>
    ''' The create and modify stamps are plain fields that this class never fills in on its own, so
    ''' the user names and dates come from whoever sets the properties.
    ''' </summary>
    Private   mCreateUser   As   String
    Private   mCreateDate   As   Date
    Private   mModifyUser   As   String
    Private   mModifyDate   As   Date
    ''' <summary>
    ''' Visual Basic ignores case in keywords and names, so this lower-case declaration is the same
    ''' Boolean field the IsFundUsed property reads and writes.
    ''' </summary>
    private   mIsFundUsed   as boolean

#End Region

#Region "Public Property"
    ''' <summary>
    ''' Starts at 0 from InitObject until a saved fund's id is assigned.
    ''' </summary>
    Public Property FundId()   As   Integer
        Get
            Return mFundId
        End Get
        Set(value as integer)
            mFundId = value
        End Set
    End Property

    Public Property FundName()   As   String
        Get
            Return mFundName
        End Get
        Set(value as string)
            ' Each setter stores the value unchanged, so assigning Nothing to a String property
            ' replaces the "" that InitObject gave it.
            mFundName = value
        End Set
    End Property

    Public Property FundProgramCode()   As   String
        Get
            Return mFundProgramCode
        End Get
        Set(value as String)
            mFundProgramCode = value
        End Set
    End Property

    Public Property FundClassCode()   As   String
        Get
            Return mFundClassCode
        End Get
        Set(value as string)
            mFundClassCode = value
        End Set
    End Property
        
    Public Property FundSubClassCode()   As   String
        Get
            Return mFundSubClassCode
        End Get
        Set(value as string)
            mFundSubClassCode = value
        End Set
    End Property
        
    Public Property FundTypeCode()   As   String
        Get
            Return mFundTypeCode
        End Get
        Set(value as string)
            mFundTypeCode = value
        End Set
    End Property

    Public Property FiscalYearType()   As   String
        Get
            Return mFiscalYearType
        End Get
        Set(value as string)
            mFiscalYearType = value
        End Set
    End Property
        
    Public Property FundStatusCode()   As   String
        Get
            Return mFundStatusCode
        End Get
        Set(value as string)
            mFundStatusCode = value
        End Set
    End Property
        
    ''' <summary>
    ''' Starts at 0 from InitObject.
    ''' </summary>
    Public Property BeginFiscalPeriod()   As   Integer
        Get
            Return mBeginFiscalPeriod
        End Get
        Set(value as integer)
            mBeginFiscalPeriod = value
        End Set
    End Property
        
    Public Property Address1()   As   String
        Get
            Return mAddress1
        End Get
        Set(value as string)
            mAddress1 = value
        End Set
    End Property
        
    Public Property Address2()   As   String
        Get
            Return mAddress2
        End Get
        Set(value as string)
            mAddress2 = value
        End Set
    End Property
        
    Public Property City()   As   String
        Get
            Return mCity
        End Get
        Set(value as string)
            mCity = value
        End Set
    End Property
        
    Public Property StateCode()   As   String
        Get
            Return mStateCode
        End Get
        Set(value as string)
            mStateCode = value
        End Set
    End Property
        
    Public Property ZipCode()   As   String
        Get
            Return mZipCode
        End Get
        Set(value as string)
            mZipCode = value
        End Set
    End Property
        
    Public Property ContactSalutation()   As   String
        Get
            Return mContactSalutation
        End Get
        Set(value as string)
            mContactSalutation = value
        End Set
    End Property
        
    Public Property ContactFirstName()   As   String
        Get
            Return mContactFirstName
        End Get
        Set(value as string)
            mContactFirstName = value
        End Set
    End Property
        
    Public Property ContactLastName()   As   String
        Get
            Return mContactLastName
        End Get
        Set(value as string)
            mContactLastName = value
        End Set
    End Property
        
    Public Property TelephoneNumber()   As   String
        Get
            Return mTelephoneNumber
        End Get
        Set(value as string)
            mTelephoneNumber = value
        End Set
    End Property

    Public Property CreateUser()   As   String
        Get
            Return mCreateUser
        End Get
        Set(value as string)
            mCreateUser = value
        End Set
    End Property

    ''' <summary>
    ''' Date.MinValue from InitObject stands for a date that has not been set; the same applies to
    ''' ModifyDate.
    ''' </summary>
    Public Property CreateDate()   As   Date
        Get
            Return mCreateDate
        End Get
        Set(value as date)
            ' Any Date is accepted here, including Date.MinValue, so a caller can set a date back
            ' to its unset state.
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyUser()   As   String
        Get
            Return mModifyUser
        End Get
        Set(value as string)
            mModifyUser = value
        End Set
    End Property

    Public Property ModifyDate()   As   Date
        Get
            Return mModifyDate
        End Get
        Set(value as date)
            mModifyDate = value
        End Set
    End Property

    ''' <summary>
    ''' InitObject resets this to False; nothing in this class sets it to True.
    ''' </summary>
    Public Property IsFundUsed() As Boolean
        Get
            Return mIsFundUsed
        End Get
        Set(ByVal Value As Boolean)
            mIsFundUsed = Value
        End Set
    End Property


#End Region

#Region "Constructor"

    ''' <summary>
    ''' Calling InitObject here means field mappings and defaults exist before any property is set.
    ''' </summary>
    Public   Sub   New()
        ' InitObject uses FieldMappings and FieldValues from the base class, so it runs only after
        ' MyBase.New has built that part of the object.
        MyBase.New()
        InitObject()
    End Sub

#End Region

#Region "BusinessObject Overrides Methods"

    ''' <summary>
    ''' FieldMappings must be assigned before FieldValues.Load, because Load takes the mappings as
    ''' its input. Strings start as "" rather than Nothing, and dates start as Date.MinValue.
    ''' </summary>
    Protected   Overrides   Sub   InitObject()
        ' The mappings are fetched on every InitObject call, so each Fund instance gets its own
        ' assignment from FundMapping.GetMappings rather than sharing a field set up once.
        FieldMappings   =   WIC.FinancialManagement.Mapping.FundMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' Because every field is reset here, calling InitObject on a used object leaves it in the
        ' same state as a newly constructed Fund.
        mFundId   =   0
        mFundName   =   ""
        mFundProgramCode   =   ""
        mFundClassCode   =   ""
        mFundSubClassCode   =   ""
        mFundTypeCode   =   ""
        mFiscalYearType   =   ""
        mFundStatusCode   =   ""
        mBeginFiscalPeriod   =   0
        mAddress1   =   ""
        mAddress2   =   ""
        mCity   =   ""
        mStateCode   =   ""
        mZipCode   =   ""
        mContactSalutation   =   ""
        mContactFirstName   =   ""
        mContactLastName   =   ""
        mTelephoneNumber   =   ""
        mCreateUser   =   ""
        mCreateDate   =   Date.MinValue
        mModifyUser   =   ""
        mModifyDate   =   Date.MinValue
        mIsFundUsed = False
    End   Sub


    ''' <summary>
    ''' BrokenRules is cleared first so rules from an earlier call do not carry over. Any exception
    ''' is recorded as an error rule instead of being thrown.
    ''' </summary>
    Public Overrides   Sub   Verify()
        BrokenRules.Clear()

        ' A new ResourceManager is made on each Verify call, matching the way JournalEntry.Verify
        ' looks up its message text.
        Dim resourceMessageText As New ResourceManager

        Try

        Catch ex As Exception
            ' The rule carries the exception text, with empty strings for the last two arguments,
            ' so it is not tied to any property name.
            BrokenRules.Add(LevelTypeEnum.Err, ex.Message, "", "")  
        Finally
            ' The Finally block drops the local reference on both the normal path and the
            ' exception path.
            resourceMessageText = Nothing            
        End Try

    End Sub


#End   Region
    
End Class
