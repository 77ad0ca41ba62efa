' Represents one held-receipt line as a business object: household and participant identifiers,
' benefit number, UPC, distribution item, price and weight, plus who created and changed it and
' when. The constructor calls InitObject, which first takes the column mappings from
' Mapping.RedeemedHeldRecieptMapping, loads them into FieldValues, and then sets each field to its
' starting value. RedeemedHeldReciepts wraps the base collection and adds an indexer that returns
' this type.
Imports DRALENIA.BPDS
Imports WIC.Common

''' <summary>
''' Summary of RedeemHeldReciept
''' </summary>
Public Class RedeemedHeldReciept
    Inherits BusinessObject
#Region "Declarations"
    Private mRedeemedHeldRecieptId As Integer

    Private mHouseholdId As String

    Private mStateWICID As String

    Private mBenefitNumber As String

    Private mUPCCD As String

    Private mDISTRIBUTIONITEMID As Integer

    ''' <summary>
    ''' Price and weight are Double, so a value such as 0.10 is held as the nearest binary fraction
    ''' and sums can differ slightly in the last digits.
    ''' </summary>
    Private mITEMPRICE As Double

    Private mITEMWeight As Double

    Private mCreateUserId As String

    ''' <summary>
    ''' Nothing in this class fills in the create and modify fields after construction, so callers
    ''' have to set the user IDs and dates.
    ''' </summary>
    Private mCreateDate As Date

    Private mModifyUserId As String

    Private mModifyDate As Date

#End Region

#Region "Properties"
    Public Property RedeemedHeldRecieptId() As Integer
        Get
            Return Me.mRedeemedHeldRecieptId
        End Get
        Set(ByVal value As Integer)
            Me.mRedeemedHeldRecieptId = value
        End Set
    End Property


    ''' <summary>
    ''' Any text is accepted as the household ID, with no length or format check.
    ''' </summary>
    Public Property HouseholdId() As String
        Get
            Return Me.mHouseholdId
        End Get
        Set(ByVal value As String)
            Me.mHouseholdId = value
        End Set
    End Property

    Public Property StateWICID() As String
        Get
            Return Me.mStateWICID
        End Get
        Set(ByVal value As String)
            Me.mStateWICID = value
        End Set
    End Property

    Public Property BenefitNumber() As String
        Get
            Return Me.mBenefitNumber
        End Get
        Set(ByVal value As String)
            Me.mBenefitNumber = value
        End Set
    End Property

    Public Property UPCCD() As String
        Get
            Return Me.mUPCCD
        End Get
        Set(ByVal value As String)
            Me.mUPCCD = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the distribution item as an Integer, which reads 0 until it is set.
    ''' </summary>
    Public Property DISTRIBUTIONITEMID() As Integer
        Get
            Return Me.mDISTRIBUTIONITEMID
        End Get
        Set(ByVal value As Integer)
            Me.mDISTRIBUTIONITEMID = value
        End Set
    End Property

    Public Property ITEMPRICE() As Double
        Get
            Return Me.mITEMPRICE
        End Get
        Set(ByVal value As Double)
            Me.mITEMPRICE = value
        End Set
    End Property

    Public Property ITEMWeight() As Double
        Get
            Return Me.mITEMWeight
        End Get
        Set(ByVal value As Double)
            Me.mITEMWeight = value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return Me.mCreateUserId
        End Get
        Set(ByVal value As String)
            Me.mCreateUserId = value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return Me.mCreateDate
        End Get
        Set(ByVal value As Date)
            Me.mCreateDate = value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return Me.mModifyUserId
        End Get
        Set(ByVal value As String)
            Me.mModifyUserId = value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return Me.mModifyDate
        End Get
        Set(ByVal value As Date)
            Me.mModifyDate = value
        End Set
    End Property


#End Region

#Region "Methods"

    ''' <summary>
    ''' MyClass binds to this class's InitObject, so the field mappings load during
    ''' construction.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        MyClass.InitObject()
    End Sub

    Protected Sub InitObject()
        ' FieldValues.Load is given these mappings, so they must be assigned first.
        Me.FieldMappings = Mapping.RedeemedHeldRecieptMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)

        ' Nothing sets the numeric fields to 0, so an unsaved ID and an unset price both read
        ' 0. Strings start empty, and dates start at Date.MinValue.
        mRedeemedHeldRecieptId = Nothing
        ' The strings start as empty text, not Nothing, so the string properties here return
        ' Nothing only if a caller assigns it.
        mHouseholdId = ""
        mStateWICID = ""
        mBenefitNumber = ""
        mUPCCD = ""
        mDISTRIBUTIONITEMID = Nothing
        mITEMPRICE = Nothing
        ' 0.0R gives the same value that Nothing gives mITEMPRICE, so both numeric amounts start
        ' at 0.
        mITEMWeight = 0.0R
        mCreateUserId = String.Empty
        mCreateDate = Date.MinValue
        mModifyUserId = String.Empty
        mModifyDate = Date.MinValue
    End Sub

    ''' <summary>
    ''' Performs no checks on this object.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
''' <summary>
''' Summary of Reciept Collection
''' </summary>
Public Class RedeemedHeldReciepts
    Inherits BusinessObjectCollection
    ''' <summary>
    ''' Casts the base item, so an element of another type throws InvalidCastException.
    ''' </summary>
    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As RedeemedHeldReciept
        Get
            ' MyBase.Item reaches the base collection's own indexer, which keeps this property
            ' from calling itself.
            Return CType(MyBase.Item(index), RedeemedHeldReciept)
        End Get
    End Property
End Class
