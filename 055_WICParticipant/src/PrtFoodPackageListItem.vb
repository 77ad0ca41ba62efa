Public Class PrtFoodPackageListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Class Code Generated - DO NOT EDIT"
    Private mSateWicId As String
    Private mPrescriptionDate As Date
    Private mDescription As String
    Private mUnitOFMeasure As String
    Private mCertStartDate As Date
    Private mCertEndDate As Date
    Private mItemQuantity As Integer

    Public Property ItemQuantity() As Integer
        Get
            Return mItemQuantity
        End Get
        Set(ByVal Value As Integer)
            mItemQuantity = Value
        End Set
    End Property

    Public Property UnitOFMeasure() As String
        Get
            Return mUnitOFMeasure
        End Get
        Set(ByVal Value As String)
            mUnitOFMeasure = Value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mSateWicId
        End Get
        Set(ByVal Value As String)
            mSateWicId = Value
        End Set
    End Property

    Public Property PrescriptionDate() As Date
        Get
            Return mPrescriptionDate
        End Get
        Set(ByVal Value As Date)
            mPrescriptionDate = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

    Public Property CertStartDate() As Date
        Get
            Return mCertStartDate
        End Get
        Set(ByVal Value As Date)
            mCertStartDate = Value
        End Set
    End Property

    Public Property CertEndDate() As Date
        Get
            Return mCertEndDate
        End Get
        Set(ByVal Value As Date)
            mCertEndDate = Value
        End Set
    End Property
#End Region

#Region "Base Implementation"
    Public Sub New()
    End Sub

    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.PrtFoodPackageListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mSateWicId = ""
        mPrescriptionDate = Nothing
        mDescription = ""
        mUnitOFMeasure = ""
        mCertStartDate = Nothing
        mCertEndDate = Nothing
    End Sub

    Public Overrides Sub Verify()

    End Sub
#End Region

End Class

Public Class PrtFoodPackageListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Default Property Item(ByVal index As Integer) As PrtFoodPackageListItem
        Get
            Return CType(MyBase.Item(index), PrtFoodPackageListItem)
        End Get
        Set(ByVal Value As PrtFoodPackageListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
