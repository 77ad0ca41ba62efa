' Holds one cross-reference that pairs an EBT issuance number with a food instrument set, along
' with who created and last modified it and when. It uses the BusinessObject framework.
' Construction runs InitObject, which loads the field mappings into FieldValues and then resets
' every field to its empty default.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Validation
Imports WIC.FoodInstruments.Mapping

Public Class EBTIssuanceCrossRef
    Inherits BusinessObject


#Region " class variables... exposed as public properties "
    ''' <summary>
    ''' Each field starts unset: InitObject uses 0 for the numbers, an empty string for the user ids
    ''' and DateTime.MinValue for the dates.
    ''' </summary>
    Private mEBTIssuanceNumber As Integer
    Private mFoodInstrumentSetId As Integer
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

#End Region


#Region " public properties "
    Public Property EBTIssuanceNumber() As Integer
        Get
            Return mEBTIssuanceNumber
        End Get
        Set(ByVal Value As Integer)
            mEBTIssuanceNumber = Value
        End Set
    End Property

    Public Property FoodInstrumentSetId() As Integer
        Get
            Return mFoodInstrumentSetId
        End Get
        Set(ByVal Value As Integer)
            mFoodInstrumentSetId = Value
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

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

#End Region

#Region " public methods "
    Public Sub New()
        Call InitObject()
    End Sub

    ''' <summary>
    ''' The mappings are loaded before the fields are reset, because FieldValues is built from
    ''' fieldMappings. The constructor calls this method, so a new instance starts mapped and blank.
    ''' </summary>
    Protected Overrides Sub InitObject()
        fieldMappings = EBTIssuanceCrossRefMapping.GetMappings()
        FieldValues.Load(fieldMappings)

        mEBTIssuanceNumber = 0
        mFoodInstrumentSetId = 0
        mCreateUserId = ""
        mCreateDate = DateTime.MinValue
        mModifyUserId = ""
        mModifyDate = DateTime.MinValue
    End Sub
#End Region

#Region " business rules and validations "
    ''' <summary>
    ''' No rules are checked, so every instance passes verification.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
