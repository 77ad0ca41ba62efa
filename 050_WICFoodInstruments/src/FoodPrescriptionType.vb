' Record for a prescription type: its integer id, the value FoodPrescription holds as
' FoodPrescriptionTypeId, plus create and modify audit stamps. The constructor runs InitObject,
' which loads the type's field mappings. It then sets the id to 0, strings to empty and dates to
' Date.MinValue. Verify adds no rules.
Imports DRALENIA.BPDS

Public Class FoodPrescriptionType
    Inherits BusinessObject

#Region "Table field declarations"

    Dim mFoodPrescriptionTypeId As Integer
    Dim mCreateUserId As String
    Dim mModifyUserId As String
    Dim mCreateDate As Date
    Dim mModifyDate As Date

#End Region

#Region "Properties"

    Public Property FoodPrescriptionTypeId() As Integer
        Get
            Return mFoodPrescriptionTypeId
        End Get
        Set(ByVal value As Integer)
            mFoodPrescriptionTypeId = value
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

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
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

    Public Sub New()

        InitObject()

    End Sub

    ''' <summary>
    ''' Mappings load first and defaults follow, so a new instance reads as id 0 with unset dates.
    ''' </summary>
    Protected Overrides Sub InitObject()

        'Set the field mappings
        Me.FieldMappings = Mapping.FoodPrescriptionTypeMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mFoodPrescriptionTypeId = 0
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue

    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
