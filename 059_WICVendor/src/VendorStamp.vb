' Holds one vendor stamp record: the stamp number and vendor id as text, the issue, bank
' activation and deactivation dates, a deactivation reason, and who created and last modified the
' record and when. InitObject loads the field mappings from VendorStampMapping into FieldValues
' and then resets each field, with strings set to String.Empty and dates set to Date.MinValue. The
' class declares no constructor, so nothing in it calls InitObject.
Imports System.Xml.Serialization
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS


Public Class VendorStamp
    Inherits BusinessObject


#Region " Property Declarations "

    ''' <summary>
    ''' The stamp number is a string, so any leading zeros are kept as given.
    ''' </summary>
    Private mStampNumber As String
    Private mVendorId As String
    ''' <summary>
    ''' This date and the two after it are Date values, not nullable, so an unset date reads as
    ''' Date.MinValue rather than Nothing.
    ''' </summary>
    Private mIssueDate As Date
    Private mBankDateActivated As Date
    ''' <summary>
    ''' Stays at Date.MinValue for a stamp that has not been deactivated, unless a caller assigns a
    ''' date.
    ''' </summary>
    Private mDeActBankEffectiveDate As Date
    ''' <summary>
    ''' Held as free text; empty after InitObject.
    ''' </summary>
    Private mReasonDeActivated As String
    ''' <summary>
    ''' This field and the three after it record who created and last modified the record and when;
    ''' they are stored as assigned and never updated by this class.
    ''' </summary>
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

#End Region

#Region " Property Accessors "

    Public Property StampNumber() As String
        Get
            Return mStampNumber
        End Get

        Set(ByVal value As String)
            mStampNumber = value
        End Set
    End Property

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get

        Set(ByVal value As String)
            mVendorId = value
        End Set
    End Property
    Public Property IssueDate() As Date
        Get
            Return mIssueDate
        End Get

        Set(ByVal value As Date)
            mIssueDate = value
        End Set
    End Property

    Public Property BankDateActivated() As Date
        Get
            Return mBankDateActivated
        End Get

        Set(ByVal value As Date)
            mBankDateActivated = value
        End Set
    End Property

    Public Property DeActBankEffectiveDate() As Date
        Get
            Return mDeActBankEffectiveDate
        End Get

        Set(ByVal value As Date)
            mDeActBankEffectiveDate = value
        End Set
    End Property
    Public Property ReasonDeActivated() As String
        Get
            Return mReasonDeActivated
        End Get

        Set(ByVal value As String)
            mReasonDeActivated = value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get

        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get

        Set(ByVal value As Date)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get

        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get

        Set(ByVal value As Date)
            mModifyDate = value
        End Set
    End Property

#End Region

#Region " BusinessObject Implementation "

    Protected Overrides Sub InitObject()
        ' Mappings are assigned first because the next line passes them to FieldValues.Load.
        Me.FieldMappings = VendorStampMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)

        ' Strings reset to String.Empty rather than Nothing, so callers can read them without a
        ' Nothing check.
        mStampNumber = String.Empty
        mVendorId = String.Empty
        ' Date.MinValue marks each date as not yet set.
        mIssueDate = Date.MinValue
        mBankDateActivated = Date.MinValue
        mDeActBankEffectiveDate = Date.MinValue
        mReasonDeActivated = String.Empty
        mCreateUserId = String.Empty
        mCreateDate = Date.MinValue
        mModifyUserId = String.Empty
        mModifyDate = Date.MinValue
    End Sub

    ''' <summary>
    ''' Verify is empty, so a stamp adds no checks of its own.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region
End Class
