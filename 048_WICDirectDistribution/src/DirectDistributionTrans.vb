Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Util
Imports WIC.DirectDistribution.Mapping

''' <summary>
''' One distribution transaction as a business object. Its field layout comes from
''' DirectDistributionTransMapping. Every property below reads or writes a plain field, with no
''' checks in its getter or setter.
''' </summary>
Public Class DirectDistributionTrans
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Constructor"
    Public Sub New()
        ' InitObject runs from the constructor. A new instance therefore has its mappings
        ' loaded and every listed field set to a known default before any caller touches it.
        Call InitObject()
    End Sub
#End Region

#Region "Initialize Object"
    Protected Overrides Sub InitObject()
        ' The mappings must be assigned first, because the next line loads FieldValues from
        ' MyBase.FieldMappings. Swapping the two lines would mean FieldValues is not loaded
        ' from this class's mappings.
        MyBase.FieldMappings = DirectDistributionTransMapping.GetMappings()
        FieldValues.Load(MyBase.FieldMappings)
        ' Numeric keys start at 0 and strings start at String.Empty rather than Nothing. A
        ' freshly built object therefore returns no null strings from these properties.
        mDirectDistributionTransID = 0
        mStateWICID = String.Empty
        mProgramCode = String.Empty
        mDeliverySystemType = String.Empty
        mSerialNo = String.Empty
        mFoodInstrumentID = 0
        mStatus = String.Empty
        mCreateUserId = String.Empty
        ' Audit dates start at DateTime.MinValue, which equals New DateTime. That is the value
        ' the remarks on CreateDate and ModifyDate rule out, so both need a real date before
        ' the record meets those rules.
        mCreateDate = DateTime.MinValue
        mModifyUserId = String.Empty
        mModifyDate = DateTime.MinValue
        ' "" is the same value as String.Empty, so StampNumber and VendorId start blank like
        ' the other strings.
        mStampNumber = ""
        ' PeerGroupCode is an Integer, unlike the string codes, so its blank state is 0 rather
        ' than an empty string.
        mPeerGroupCode = 0
        mVendorId = ""
    End Sub
#End Region

#Region "Properties"
    Private mDirectDistributionTransID As Int32
    ''' <value>
    ''' Set Direct Distribution Trans ID
    ''' </value>
    ''' <returns>
    ''' Returns Direct Distribution Trans ID
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">    
    '''		<item>Required</item>
    '''		<item>Cannot be Null</item> 
    ''' </remarks>
    Public Property DirectDistributionTransID() As Int32
        Get
            Return mDirectDistributionTransID
        End Get
        Set(ByVal Value As Int32)
            mDirectDistributionTransID = Value
        End Set
    End Property

    ''' <summary>
    ''' mTransDT is not reset in InitObject. As a Date field it still starts at
    ''' DateTime.MinValue, the same value the audit dates are given.
    ''' </summary>
    Private mTransDT As Date
    ''' <value>
    ''' Set Transaction Date
    ''' </value>
    ''' <returns>
    ''' Returns Transaction Date
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">    
    '''		<item>Required</item> 
    ''' </remarks>
    Public Property TransDT() As Date
        Get
            Return mTransDT
        End Get
        Set(ByVal Value As Date)
            mTransDT = Value
        End Set
    End Property


    Private mStateWICID As String
    ''' <value>
    ''' Set State WIC ID
    ''' </value>
    ''' <returns>
    ''' Returns State WIC ID
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">    
    '''		<item>Cannot be longer than Maximum Length of 9</item>   
    ''' </remarks>
    Public Property StateWICID() As String
        Get
            Return mStateWICID
        End Get
        Set(ByVal Value As String)
            ' The value is stored as given, whether it is Nothing or longer than the 9
            ' characters named in the remarks.
            mStateWICID = Value
        End Set
    End Property

    Private mProgramCode As String
    ''' <value>
    ''' Set Program Code
    ''' </value>
    ''' <returns>
    ''' Returns Program Code
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">    
    '''		<item>Cannot be longer than the Maximum Length of 20</item> 
    ''' </remarks>
    Public Property ProgramCode() As String
        Get
            Return mProgramCode
        End Get
        Set(ByVal Value As String)
            mProgramCode = Value
        End Set
    End Property

    Private mDeliverySystemType As String
    ''' <value>
    ''' Set Delivery System Type
    ''' </value>
    ''' <returns>
    ''' Returns Delivery System Type
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">    
    '''		<item>Cannot be longer than Maximum Length of 20</item> 
    ''' </remarks>
    Public Property DeliverySystemType() As String
        Get
            Return mDeliverySystemType
        End Get
        Set(ByVal Value As String)
            mDeliverySystemType = Value
        End Set
    End Property


    ''' <summary>
    ''' Both this class and DirectDistributionTransItem carry a FoodInstrumentID, and both start
    ''' it at 0.
    ''' </summary>
    Private mFoodInstrumentID As Integer
    ''' <value>
    ''' Set FoodInstrumentID
    ''' </value>
    ''' <returns>
    ''' Return FoodInstrumentID
    ''' </returns>
    Public Property FoodInstrumentID() As Integer
        Get
            Return mFoodInstrumentID
        End Get
        Set(ByVal Value As Integer)
            mFoodInstrumentID = Value
        End Set
    End Property
    ''' <summary>
    ''' SerialNo is a String, not a number, so leading zeros and letters are kept exactly as
    ''' set.
    ''' </summary>
    Private mSerialNo As String
    ''' <value>
    ''' Set Serial Number
    ''' </value>
    ''' <returns>
    ''' Returns Serial Number
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">    
    '''		<item>Cannot be longer than Maximum Length of 12</item> 
    ''' </remarks>
    Public Property SerialNo() As String
        Get
            Return mSerialNo
        End Get
        Set(ByVal Value As String)
            mSerialNo = Value
        End Set
    End Property

    Private mStatus As String
    ''' <value>
    ''' Set Status
    ''' </value>
    ''' <returns>
    ''' Returns Status
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">    
    '''		<item>Cannot be longer than Maximum Length of 30</item> 
    ''' </remarks>
    Public Property Status() As String
        Get
            Return mStatus
        End Get
        Set(ByVal Value As String)
            mStatus = Value
        End Set
    End Property


    Private mCreateUserId As String
    ''' <value>
    ''' Set Create User Id
    ''' </value>
    ''' <returns>
    ''' Returns Create User Id
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">    
    '''		<item>Cannot be longer than Maximum Length of 30</item> 
    ''' </remarks>
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Private mCreateDate As Date
    ''' <value>
    ''' Set Create Date
    ''' </value>
    ''' <returns>
    ''' Returns Create Date
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">    
    '''		<item>Cannot be String.Empty, null, or New DateTime</item> 
    ''' </remarks>
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property

    Private mModifyUserId As String
    ''' <value>
    ''' Set Modify User Id
    ''' </value>
    ''' <returns>
    ''' Returns Modify User Id
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">    
    '''		<item>Cannot be longer than Maximum Length of 30</item> 
    ''' </remarks>
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Private mModifyDate As Date
    ''' <value>
    ''' Set Modify Date
    ''' </value>
    ''' <returns>
    ''' Returns Modify Date
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">    
    '''		<item>Cannot be String.Empty, null, or New DateTime</item> 
    ''' </remarks>
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

    Private mVendorId As String

    ''' <value>
    ''' Set VendorID
    ''' </value>
    ''' <returns>
    ''' Return VendorID
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">    
    '''		<item>Cannot be longer than Maximum Length of 20</item> 
    ''' </remarks>
    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Private mStampNumber As String
    ''' <value>
    ''' Set Stamp Number
    ''' </value>
    ''' <returns>
    ''' Returns Stamp Number
    ''' </returns>
    ''' <remarks>
    ''' Property Validations
    '''		<para>	
    '''		<list type="bullet">    
    '''		<item> Length: 20</item>
    ''' </remarks>
    Public Property StampNumber() As String
        Get
            Return mStampNumber
        End Get
        Set(ByVal Value As String)
            mStampNumber = Value
        End Set
    End Property


    Private mPeerGroupCode As Integer

    ''' <value>
    ''' Set PeerGroupCode
    ''' </value>
    ''' <returns>
    ''' Return PeerGroupCode
    ''' </returns>
    Public Property PeerGroupCode() As Integer
        Get
            Return mPeerGroupCode
        End Get
        Set(ByVal Value As Integer)
            mPeerGroupCode = Value
        End Set
    End Property

#End Region

#Region "Verify"
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
