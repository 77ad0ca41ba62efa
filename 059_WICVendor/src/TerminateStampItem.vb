' Records one stamp that was terminated for a vendor: the stamp number, the termination and bank
' effective dates, an update code, an event id and audit fields. No constructor is declared, so
' Visual Basic supplies a public parameterless one that does not itself call InitObject. When
' InitObject runs, it attaches the TerminateStampItemMapping field list, loads FieldValues from
' it, and resets the fields to 0, String.Empty or DateTime.MinValue.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.ExceptionHelper

Public Class TerminateStampItem
    Inherits BusinessObject

#Region "Class members"

    ''' <summary>
    ''' Defaults to 0 until an id is assigned.
    ''' </summary>
    Private mTerminateStampId As Integer
    Private mVendorId As String
    ''' <summary>
    ''' The stamp number is held as a string with no numeric conversion, so its text is kept exactly
    ''' as assigned.
    ''' </summary>
    Private mStampNumber As String
    Private mTerminationDate As DateTime
    ''' <summary>
    ''' The bank effective date is independent of TerminationDate; neither is derived from the
    ''' other, and their order is not checked.
    ''' </summary>
    Private mBankEffectiveDate As DateTime
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    ''' <summary>
    ''' InitObject does not assign this field, so a new instance holds the Integer default of 0.
    ''' Calling InitObject again leaves any earlier value in place.
    ''' </summary>
    Private mEventId As Integer

#End Region

#Region "Class properties"

#Region "Mapped fields"

    Public Property TerminateStampId() As Integer
        Get
            Return mTerminateStampId
        End Get
        Set(ByVal Value As Integer)
            mTerminateStampId = Value
        End Set
    End Property

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Public Property StampNumber() As String
        Get
            Return mStampNumber
        End Get
        Set(ByVal Value As String)
            mStampNumber = Value
        End Set
    End Property

    Public Property TerminationDate() As DateTime
        Get
            Return mTerminationDate
        End Get
        Set(ByVal Value As DateTime)
            mTerminationDate = Value
        End Set
    End Property

    Public Property BankEffectiveDate() As DateTime
        Get
            Return mBankEffectiveDate
        End Get
        Set(ByVal Value As DateTime)
            mBankEffectiveDate = Value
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

    Public Property EventId() As Integer
        Get
            Return mEventId
        End Get
        Set(ByVal Value As Integer)
            mEventId = Value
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

#End Region


    ''' <summary>
    ''' FieldMappings is set before FieldValues.Load, which takes it as its argument. Every field
    ''' except mEventId is then reset.
    ''' </summary>
    Protected Overrides Sub InitObject()

        ' Set field mappings
        MyBase.FieldMappings = Vendor.Mapping.TerminateStampItemMapping.GetMappings
        ' Load field values list with mapped fields
        MyBase.FieldValues.Load(MyBase.FieldMappings)
        ' Set the default values for all the class objects
        mTerminateStampId = 0
        mVendorId = String.Empty
        mStampNumber = String.Empty
        mTerminationDate = DateTime.MinValue
        mBankEffectiveDate = DateTime.MinValue
        mUpdateRecordCode = String.Empty
        mCreateUserId = String.Empty
        mCreateDate = DateTime.MinValue
        mModifyUserId = String.Empty
        mModifyDate = DateTime.MinValue
    End Sub

    ''' <summary>
    ''' No validation is performed, so a stamp with no number or dates passes Verify.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

End Class
