''' <summary>
''' GS change household id object
''' </summary>
Public Class GsChangeHouseholdId
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Vars "

    ''' <summary>
    ''' State WIC id kept as an Integer here; InitObject starts it at 0.
    ''' </summary>
    Private mStateWicId As Integer
    ''' <summary>
    ''' Starts at 0 like StateWicId; nothing else in this class reads or changes it.
    ''' </summary>
    Private mHouseholdChangeEbtId As Integer
    ''' <summary>
    ''' One completion flag per step; SetStatus maps each ChangeHouseholdIdTypeEnum member it lists
    ''' to exactly one of these five flags.
    ''' </summary>
    Private mIsDetermineNewHouseholdDone As Boolean
    Private mIsRemoveBenefitsDone As Boolean
    Private mIsRemoveCardsDone As Boolean
    Private mIsReviewNewHHDone As Boolean
    Private mIsAddBenefitsNewHouseholdDone As Boolean
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    ''' <summary>
    ''' Plain flag kept beside the step flags; SetStatus has no case for it, so it only changes
    ''' through its property.
    ''' </summary>
    Private mReissueFullBenefits As Boolean
    ''' <summary>
    ''' Held as text, not a number; InitObject seeds it with "0" rather than an empty string.
    ''' </summary>
    Private mFoodPackageProration As String
#End Region

#Region " Properties "

    Public Property StateWicId As Integer
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As Integer)
            mStateWicId = value
        End Set
    End Property

    Public Property HouseholdChangeEbtId As Integer
        Get
            Return mHouseholdChangeEbtId
        End Get
        Set(ByVal value As Integer)
            mHouseholdChangeEbtId = value
        End Set
    End Property

    ''' <summary>
    ''' Set directly or through SetStatus with csDetermineNewHousehold.
    ''' </summary>
    Public Property IsDetermineNewHouseholdDone As Boolean
        Get
            Return mIsDetermineNewHouseholdDone
        End Get
        Set(ByVal value As Boolean)
            mIsDetermineNewHouseholdDone = value
        End Set
    End Property

    Public Property IsRemoveBenefitsDone As Boolean
        Get
            Return mIsRemoveBenefitsDone
        End Get
        Set(ByVal value As Boolean)
            mIsRemoveBenefitsDone = value
        End Set
    End Property

    Public Property IsRemoveCardsDone As Boolean
        Get
            Return mIsRemoveCardsDone
        End Get
        Set(ByVal value As Boolean)
            mIsRemoveCardsDone = value
        End Set
    End Property

    Public Property IsReviewNewHHDone As Boolean
        Get
            Return mIsReviewNewHHDone
        End Get
        Set(ByVal value As Boolean)
            mIsReviewNewHHDone = value
        End Set
    End Property

    Public Property IsAddBenefitsNewHouseholdDone As Boolean
        Get
            Return mIsAddBenefitsNewHouseholdDone
        End Get
        Set(ByVal value As Boolean)
            mIsAddBenefitsNewHouseholdDone = value
        End Set
    End Property

    Public Property CreateUserId As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property

    Public Property CreateDate As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As Date)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyUserId As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property ModifyDate As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As Date)
            mModifyDate = value
        End Set
    End Property

    Public Property ReissueFullBenefits As Boolean
        Get
            Return mReissueFullBenefits
        End Get
        Set(ByVal value As Boolean)
            mReissueFullBenefits = value
        End Set
    End Property

    ''' <summary>
    ''' Text value, "0" after InitObject; nothing in this class checks that it holds a number.
    ''' </summary>
    Public Property FoodPackageProration As String
        Get
            Return mFoodPackageProration
        End Get
        Set(ByVal value As String)
            mFoodPackageProration = value
        End Set
    End Property

#End Region

#Region " Initialize "

    Public Sub New()
        MyBase.new()
    End Sub

    ''' <summary>
    ''' Init for a new object
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Loads the GsChangeHouseholdIdMapping entries into FieldValues, then resets every private
        ' field.
        FieldMappings = Mapping.GsChangeHouseholdIdMapping.GetMappings
        FieldValues.Load(FieldMappings)

        ' Nothing on an Integer is 0, so both ids start at 0.
        mStateWicId = Nothing
        mHouseholdChangeEbtId = Nothing
        ' Nothing on a Boolean is False, so all five steps start as not done and
        ' ReissueFullBenefits starts False.
        mIsDetermineNewHouseholdDone = Nothing
        mIsRemoveBenefitsDone = Nothing
        mIsRemoveCardsDone = Nothing
        mIsReviewNewHHDone = Nothing
        mIsAddBenefitsNewHouseholdDone = Nothing
        mCreateUserId = ""
        ' Both dates start as Date.MinValue, the value Nothing gives a Date.
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        mReissueFullBenefits = Nothing
        ' The only text field seeded with a non-empty value; the user ids start empty.
        mFoodPackageProration = "0"

    End Sub

    ''' <summary>
    ''' Verify makes no checks, so verifying this object adds no rules.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

#Region " Utilities "

    ''' <summary>
    ''' Set status for a particular step
    ''' </summary>
    ''' <param name="ChangeHouseholdIdStep">Step to be set status</param>
    ''' <param name="status">New status</param>
    Public Sub SetStatus(ByVal ChangeHouseholdIdStep As ChangeHouseholdIdTypeEnum, ByVal status As Boolean)
        ' Routes the status to the flag of the named step; with no Case Else, a value not listed
        ' here changes nothing and raises no error.
        Select Case ChangeHouseholdIdStep
            Case ChangeHouseholdIdTypeEnum.csDetermineNewHousehold
                IsDetermineNewHouseholdDone = status
            Case ChangeHouseholdIdTypeEnum.csRemoveBenefits
                IsRemoveBenefitsDone = status
            ' Example: SetStatus(ChangeHouseholdIdTypeEnum.csRemoveCards, True) reaches only this
            ' case and sets IsRemoveCardsDone; the other four flags keep their values, and passing
            ' False marks the step undone again.
            Case ChangeHouseholdIdTypeEnum.csRemoveCards
                IsRemoveCardsDone = status
            Case ChangeHouseholdIdTypeEnum.csReviewNewHH
                IsReviewNewHHDone = status
            Case ChangeHouseholdIdTypeEnum.csAddBenefitsNewHousehold
                IsAddBenefitsNewHouseholdDone = status
        End Select

    End Sub
#End Region

End Class
