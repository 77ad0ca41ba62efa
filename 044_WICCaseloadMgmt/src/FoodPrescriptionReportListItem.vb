Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.CaseloadMgmt.Data
Imports WIC.CaseloadMgmt.Mapping

''' <summary>
''' One row of the food prescription statistics report. It holds agency, status, prescription
''' type and quantity, participant and issued counts, a percentage, a rank and a total for the
''' status.
''' </summary>
Public Class FoodPrescriptionReportListItem
    Inherits BusinessObject

#Region " Member Variables "

    Dim mAgencyId As String
    Dim mAgencyName As String
    Dim mStateCode As String
    Dim mStatus As String
    Dim mFoodPrescriptionTypeId As Integer
    Dim mDescription As String
    Dim mQuantity As Integer
    Dim mParticipantCount As Integer
    Dim mIssuedCount As Integer
    Dim mPrescriptionDate As DateTime
    ''' <summary>
    ''' StatusOrder is a String, so sorting on it is by text. For example, "10" comes before "2"
    ''' unless the values are padded to the same width.
    ''' </summary>
    Dim mStatusOrder As String
    ''' <summary>
    ''' Percentage is a Double, unlike the Decimal percent in EligibleEstimate. Expect binary
    ''' rounding: for example, 0.1 + 0.2 is not exactly 0.3.
    ''' </summary>
    Dim mPercentage As Double
    ''' <summary>
    ''' Rank and TotalForStatus are stored as assigned; nothing in this class computes them from
    ''' other rows.
    ''' </summary>
    Dim mRank As Integer
    Dim mTotalForStatus As Integer

#End Region

#Region " Public Properties "

    Public Property AgencyId() As String
        Get
            ' Return the value of the property
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            ' Set the value of the property
            mAgencyId = Value
        End Set
    End Property

    Public Property AgencyName() As String
        Get
            ' Return the value of the property
            Return mAgencyName
        End Get
        Set(ByVal Value As String)
            ' Set the value of the property
            mAgencyName = Value
        End Set
    End Property

    Public Property StateCode() As String
        Get
            ' Return the value of the property
            Return mStateCode
        End Get
        Set(ByVal Value As String)
            ' Set the value of the property
            mStateCode = Value
        End Set
    End Property

    Public Property Status() As String
        Get
            ' Return the value of the property
            Return mStatus
        End Get
        Set(ByVal Value As String)
            ' Set the value of the property
            mStatus = Value
        End Set
    End Property

    Public Property FoodPrescriptionTypeId() As Integer
        Get
            ' Return the value of the property
            Return mFoodPrescriptionTypeId
        End Get
        Set(ByVal Value As Integer)
            ' Set the value of the property
            mFoodPrescriptionTypeId = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            ' Return the value of the property
            Return mDescription
        End Get
        Set(ByVal Value As String)
            ' Set the value of the property
            mDescription = Value
        End Set
    End Property

    Public Property Quantity() As Integer
        Get
            ' Return the value of the property
            Return mQuantity
        End Get
        Set(ByVal Value As Integer)
            ' Set the value of the property
            mQuantity = Value
        End Set
    End Property

    Public Property ParticipantCount() As Integer
        Get
            ' Return the value of the property
            Return mParticipantCount
        End Get
        Set(ByVal Value As Integer)
            ' Set the value of the property
            mParticipantCount = Value
        End Set
    End Property

    Public Property IssuedCount() As Integer
        Get
            ' Return the value of the property
            Return mIssuedCount
        End Get
        Set(ByVal Value As Integer)
            ' Set the value of the property
            mIssuedCount = Value
        End Set
    End Property

    Public Property PrescriptionDate() As DateTime
        Get
            ' Return the value of the property
            Return mPrescriptionDate
        End Get
        Set(ByVal Value As DateTime)
            ' Set the value of the property
            mPrescriptionDate = Value
        End Set
    End Property

    Public Property StatusOrder() As String
        Get
            ' Return the value of the property
            Return mStatusOrder
        End Get
        Set(ByVal Value As String)
            ' Set the value of the property
            mStatusOrder = Value
        End Set
    End Property

    Public Property Percentage() As Double
        Get
            ' Return the value of the property
            Return mPercentage
        End Get
        Set(ByVal Value As Double)
            ' Set the value of the property
            mPercentage = Value
        End Set
    End Property

    Public Property Rank() As Integer
        Get
            ' Return the value of the property
            Return mRank
        End Get
        Set(ByVal Value As Integer)
            ' Set the value of the property
            mRank = Value
        End Set
    End Property

    Public Property TotalForStatus() As Integer
        Get
            ' Return the value of the property
            Return mTotalForStatus
        End Get
        Set(ByVal Value As Integer)
            ' Set the value of the property
            mTotalForStatus = Value
        End Set
    End Property


#End Region

#Region " Construction / Destruction "

    Public Sub New()
        InitObject()
    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' FieldMappings must be assigned before FieldValues.Load, because Load reads the mappings
    ''' just set.
    ''' </summary>
    Protected Overloads Overrides Sub InitObject()
        'Set the mapping
        MyBase.FieldMappings = FoodPrescriptionReportListItemMapping.GetMappings()
        MyBase.FieldValues.Load(MyBase.FieldMappings)

        'Need to update these as needed when there are changes to the class
        mAgencyId = ""
        mAgencyName = ""
        mStateCode = ""
        mStatus = ""
        mFoodPrescriptionTypeId = 0
        mDescription = ""
        mQuantity = 0
        mParticipantCount = 0
        mIssuedCount = 0
        ' Nothing assigned to a DateTime gives DateTime.MinValue.
        mPrescriptionDate = Nothing
        mStatusOrder = ""
        ' Nothing gives 0.0 for a Double and 0 for an Integer, so Percentage, Rank and
        ' TotalForStatus read as zero until set, not as missing.
        mPercentage = Nothing
        mRank = Nothing
        mTotalForStatus = Nothing
    End Sub

    ''' <summary>
    ''' No checks run, so any property values are accepted.
    ''' </summary>
    Public Overrides Sub Verify()


    End Sub

#End Region


End Class

Public Class FoodPrescriptionReportListItems
    Inherits BusinessObjectCollection

#Region " Construction / Destruction "

    Public Sub New()

    End Sub

#End Region

#Region " Public Properties "
    ''' <summary>
    ''' This is Shadows, not Overrides, so a BusinessObjectCollection reference returns the
    ''' untyped item. DirectCast throws InvalidCastException if the stored object is not a
    ''' FoodPrescriptionReportListItem.
    ''' </summary>
    Public Shadows ReadOnly Property Item(ByVal index As Integer) As FoodPrescriptionReportListItem
        Get
            Return DirectCast(MyBase.Item(index), FoodPrescriptionReportListItem)
        End Get
    End Property
#End Region

#Region " Methods "


#End Region

End Class
