' Holds one reason code attached to a prescription food line, keyed by WIC id, prescription date
' and food item id, plus create and modify audit stamps.
' FoodPrescriptionItem.UpdateFoodPrescriptionItem fills the key fields from the owning line, and
' SetPrescriptionDate keeps the date in step. These keys therefore mirror the parent line rather
' than being set on their own. Verify adds no rules.
Imports DRALENIA.BPDS

Public Class FoodPrescriptionItemReason
    Inherits BusinessObject

#Region "Table field declarations"

    Dim mStateWicId As String
    Dim mPrescriptionDate As Date
    Dim mFoodItemId As Integer
    Dim mReasonCode As String
    Dim mCreateUserId As String
    Dim mCreateDate As Date
    Dim mModifyUserId As String
    Dim mModifyDate As Date

#End Region

#Region "Properties"

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property

    Public Property PrescriptionDate() As Date
        Get
            Return mPrescriptionDate
        End Get
        Set(ByVal value As Date)
            mPrescriptionDate = value
        End Set
    End Property

    Public Property FoodItemId() As Integer
        Get
            Return mFoodItemId
        End Get
        Set(ByVal value As Integer)
            mFoodItemId = value
        End Set
    End Property

    ''' <summary>
    ''' This is the string UpdateFoodPrescriptionItem matches when reconciling codes; List(Of
    ''' String).Contains compares it exactly, including case.
    ''' </summary>
    Public Property ReasonCode() As String
        Get
            Return mReasonCode
        End Get
        Set(ByVal value As String)
            mReasonCode = value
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

#Region "Methods"

    ''' <summary>
    ''' Loads the reason-code mappings into FieldValues. Then strings are set to empty, the food id
    ''' to 0 and dates to Date.MinValue, the same unset values the other prescription objects use.
    ''' </summary>
    Protected Overrides Sub InitObject()
        'Set the field mappings

        Me.FieldMappings = Mapping.FoodPrescriptionItemReasonMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mStateWicId = ""
        mFoodItemId = 0
        mReasonCode = ""
        mPrescriptionDate = Date.MinValue
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue

    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
