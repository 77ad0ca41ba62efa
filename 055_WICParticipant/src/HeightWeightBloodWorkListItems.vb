' Holds one record of numeric, date, flag and text measurement values as a plain property bag, and
' provides two typed list classes that return such records by index. Each property only reads or
' writes its own backing field. No value is checked, converted or derived here, so BMI and
' percentile text is returned exactly as it was set. InitObject first loads the field mappings
' into FieldValues and then resets every backing field to its empty value. Both list classes cast
' the base collection's elements to HeightWeightBloodWorkListItem, so any other object in that
' collection fails when it is read.
Imports DRALENIA.BPDS


'''*****************************************************************************
''' <summary>
'''   HeightWeightBloodWorkListItem
''' </summary>
'''*****************************************************************************
Public Class HeightWeightBloodWorkListItem
   Inherits BusinessObject

    Private mStateWicId As String
    Private mResultDate As DateTime
    ''' <summary>
    ''' Hemoglobin and hematocrit are Decimal, so fractional readings keep their digits. Like the
    ''' Integer fields below, they cannot hold Nothing and read 0 when unset.
    ''' </summary>
    Private mHemoGlobin As Decimal
    Private mHematoCrit As Decimal
    Private mLead As Integer
    Private mEp As Integer
    Private mExceptionReason As String
    Private mMeasurementDate As DateTime
    Private mLengthInches As Integer
    Private mLengtheights As Integer
    ''' <summary>
    ''' Weight is kept as two independent Integers. For example, a pounds value of 20 and an ounces
    ''' value of 5 are stored exactly as given, and nothing carries ounces over into pounds if the
    ''' ounces value goes past 15.
    ''' </summary>
    Private mWeightPounds As Integer
    Private mWeightOunces As Integer
    Private mExceptionReasonDesc As String
    ''' <summary>
    ''' BMI and the percentile fields are Strings rather than numbers, so whatever text the caller
    ''' sets, formatting included, comes back unchanged and no arithmetic is done on it here.
    ''' </summary>
    Private mBMI As String
    Private mBMIPercentage As String
    Private mStature As String
    Private mHeightForAgePercent As String
    Private mWeightForAgePercent As String
    Private mWeightStaturePercentage As String
    Private mHeightStaturePercentage As String
    Private mWasRecumbent As Boolean

    ''' <summary>
    ''' Each property is a direct pass-through to its backing field, with no validation or change
    ''' notification, so setting a value through a property does not itself update FieldValues.
    ''' </summary>
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property ResultDate() As DateTime
        Get
            Return mResultDate
        End Get
        Set(ByVal Value As DateTime)
            mResultDate = Value
        End Set
    End Property

    Public Property HemoGlobin() As Decimal
        Get
            Return mHemoGlobin
        End Get
        Set(ByVal Value As Decimal)
            mHemoGlobin = Value
        End Set
    End Property

    Public Property HematoCrit() As Decimal
        Get
            Return mHematoCrit
        End Get
        Set(ByVal Value As Decimal)
            mHematoCrit = Value
        End Set
    End Property

    Public Property Lead() As Integer
        Get
            Return mLead
        End Get
        Set(ByVal Value As Integer)
            mLead = Value
        End Set
    End Property

    Public Property Ep() As Integer
        Get
            Return mEp
        End Get
        Set(ByVal Value As Integer)
            mEp = Value
        End Set
    End Property

    Public Property ExceptionReason() As String
        Get
            Return mExceptionReason
        End Get
        Set(ByVal Value As String)
            mExceptionReason = Value
        End Set
    End Property

    Public Property MeasurementDate() As DateTime
        Get
            Return mMeasurementDate
        End Get
        Set(ByVal Value As DateTime)
            mMeasurementDate = Value
        End Set
    End Property

    Public Property LengthInches() As Integer
        Get
            Return mLengthInches
        End Get
        Set(ByVal Value As Integer)
            mLengthInches = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposes mLengtheights under the same name; nothing in this class combines it with
    ''' LengthInches into a single length.
    ''' </summary>
    Public Property Lengtheights() As Integer
        Get
            Return mLengtheights
        End Get
        Set(ByVal Value As Integer)
            mLengtheights = Value
        End Set
    End Property

    Public Property WeightPounds() As Integer
        Get
            Return mWeightPounds
        End Get
        Set(ByVal Value As Integer)
            mWeightPounds = Value
        End Set
    End Property

    Public Property WeightOunces() As Integer
        Get
            Return mWeightOunces
        End Get
        Set(ByVal Value As Integer)
            mWeightOunces = Value
        End Set
    End Property

    Public Property ExceptionReasonDesc() As String
        Get
            Return mExceptionReasonDesc
        End Get
        Set(ByVal Value As String)
            mExceptionReasonDesc = Value
        End Set
    End Property

    Public Property Stature() As String
        Get
            Return mStature
        End Get
        Set(ByVal Value As String)
            mStature = Value
        End Set
    End Property

    Public Property WeightStaturePercentage() As String
        Get
            Return mWeightStaturePercentage
        End Get
        Set(ByVal Value As String)
            mWeightStaturePercentage = Value
        End Set
    End Property


    Public Property HeightStaturePercentage() As String
        Get
            Return mHeightStaturePercentage
        End Get
        Set(ByVal Value As String)
            mHeightStaturePercentage = Value
        End Set
    End Property

    Public Property BMI() As String
        Get
            Return mBMI
        End Get
        Set(ByVal Value As String)
            mBMI = Value
        End Set
    End Property

    Public Property BMIPercentage() As String
        Get
            Return mBMIPercentage
        End Get
        Set(ByVal Value As String)
            mBMIPercentage = Value
        End Set
    End Property

    Public Property WasRecumbent() As Boolean
        Get
            Return mWasRecumbent
        End Get
        Set(ByVal Value As Boolean)
            mWasRecumbent = Value
        End Set
    End Property

    Public Property HeightForAgePercent() As String
        Get
            Return mHeightForAgePercent
        End Get
        Set(ByVal Value As String)
            mHeightForAgePercent = Value
        End Set
    End Property

    Public Property WeightForAgePercent() As String
        Get
            Return mWeightForAgePercent
        End Get
        Set(ByVal Value As String)
            mWeightForAgePercent = Value
        End Set
    End Property

    ''' <summary>
    ''' Leaves all setup to InitObject; until InitObject runs, the String fields are Nothing rather
    ''' than empty.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>Loads the field mappings and resets all values to their defaults.</summary>
    Protected Overrides Sub InitObject()

        ' The mappings must be assigned before FieldValues.Load, because Load receives them as its
        ' argument.
        Me.FieldMappings = Mapping.HeightWeightBloodWorkListItemMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)

        mStateWicId = ""
        ' DateTime is a value type, so MinValue serves as the unset date, and code that reads
        ' these dates has to compare against it.
        mResultDate = DateTime.MinValue
        ' Assigning Nothing to a Decimal or Integer gives 0, so after a reset a genuine zero
        ' reading cannot be told apart from a missing one.
        mHemoGlobin = Nothing
        mHematoCrit = Nothing
        mLead = Nothing
        mEp = Nothing
        mExceptionReason = ""
        mExceptionReasonDesc = ""
        mMeasurementDate = DateTime.MinValue
        mLengthInches = Nothing
        mLengtheights = Nothing
        mWeightPounds = Nothing
        mWeightOunces = Nothing
        mStature = ""
        mWeightStaturePercentage = ""
        mHeightStaturePercentage = ""
        mWeightForAgePercent = ""
        mHeightForAgePercent = ""
        mBMI = ""
        mBMIPercentage = ""
        mWasRecumbent = False

    End Sub

    Public Overrides Sub Verify()

    End Sub

End Class


''' <summary>
''' The getter casts with CType, which throws InvalidCastException if the stored element is of some
''' other type. The setter stores the item in the base collection unchanged.
''' </summary>
Public Class HeightWeightBloodWorkListItems
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As HeightWeightBloodWorkListItem
        Get
            Return CType(MyBase.Item(index), HeightWeightBloodWorkListItem)
        End Get

        Set(ByVal Value As HeightWeightBloodWorkListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class

''' <summary>
''' Same typed indexer as HeightWeightBloodWorkListItems. The two classes are related only through
''' BusinessObjectCollection, so an instance of one cannot be passed where the other type is
''' expected.
''' </summary>
Public Class HtWtBloodWorkListItems
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As HeightWeightBloodWorkListItem
        Get
            Return CType(MyBase.Item(index), HeightWeightBloodWorkListItem)
        End Get

        Set(ByVal Value As HeightWeightBloodWorkListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
