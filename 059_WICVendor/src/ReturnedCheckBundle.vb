' Groups returned checks under one bundle ID and one vendor ID, with a received date, an
' update-record code and audit stamps, and supplies a typed list of bundles. The constructor calls
' InitObject. That method loads the column mappings into the inherited FieldMappings and
' FieldValues, resets each scalar field and gives the bundle a fresh, empty ReturnedChecks list.
' No code here links the checks added to that list back to the bundle.
Imports DRALENIA.BPDS.Base

Public Class ReturnedCheckBundle
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Private class variables declaration "
    ''' <summary>
    ''' Created in InitObject, so a new bundle starts with an empty list that is not Nothing. The
    ''' setter can still replace the list, including with Nothing.
    ''' </summary>
    Private mChecks As ReturnedChecks
    Private mReturnedFIBundleId As Integer
    Private mVendorId As String
    Private mReceivedDate As Date
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
#End Region

#Region " Property Declaration "
    ''' <summary>
    ''' Returns the list reference itself, so adding to the returned collection changes this bundle.
    ''' </summary>
    Public Property Checks() As ReturnedChecks
        Get
            Return mChecks
        End Get
        Set(ByVal value As ReturnedChecks)
            mChecks = value
        End Set
    End Property

    Public Property ReturnedFIBundleId() As Integer
        Get
            Return mReturnedFIBundleId
        End Get
        Set(ByVal value As Integer)
            mReturnedFIBundleId = value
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

    Public Property ReceivedDate() As Date
        Get
            Return mReceivedDate
        End Get
        Set(ByVal value As Date)
            mReceivedDate = value
        End Set
    End Property

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal value As String)
            mUpdateRecordCode = value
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

#Region " Initialization "
    Sub New()
        ' Runs InitObject so the Checks list exists before any caller adds to it.
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' Mappings must be in place before FieldValues.Load reads them.
        FieldMappings = Mapping.ReturnedCheckBundleMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mReturnedFIBundleId = Nothing
        mVendorId = String.Empty
        mReceivedDate = Nothing
        mUpdateRecordCode = String.Empty
        mCreateUserId = String.Empty
        mCreateDate = Nothing
        mModifyUserId = String.Empty
        mModifyDate = Nothing
        ' Each call to InitObject replaces the list and drops any checks held before.
        mChecks = New ReturnedChecks()
    End Sub
#End Region

#Region " Public Methods "
    ''' <summary>
    ''' Empty, so a bundle with no checks or a blank vendor passes.
    ''' </summary>
    Public Overloads Overrides Sub Verify()
    End Sub
#End Region
End Class

Public Class ReturnedCheckBundles
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Shadows Default Property Item(ByVal index As Integer) As ReturnedCheckBundle
        Get
            ' Throws InvalidCastException if the element at this index is not a
            ' ReturnedCheckBundle.
            Return DirectCast(MyBase.Item(index), WIC.Vendor.ReturnedCheckBundle)
        End Get
        Set(ByVal Value As ReturnedCheckBundle)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
