' Defines the diet intake business objects and their typed collections: intake and contact records
' that carry a StateWicId and contact date, contact responses, food-category recommendations,
' display items and age categories. In each object class, InitObject takes the field mappings from
' its matching mapping class and loads FieldValues from them. It then resets the value fields to
' empty strings, 0, False or Date.MinValue. Each collection shadows Item to return its own element
' type. Only DietIntakeContact records broken rules in Verify, which is why its InitObject starts
' the two feeding counts at -1. DietIntakes, DietRecommendations and DietRecommendation add a
' latest-record lookup, a contact-date filter and a result marker.
Option Strict On
Imports WIC.Common
Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Rule
Imports DRALENIA.BPDS.Security
Imports WIC.Participant.Mapping

#Region "   DietIntake BO   "
''' <summary>
''' DietIntake table
''' </summary>
''' <remarks></remarks>
Public Class DietIntake
    Inherits BusinessObject

#Region "   Class Members   "
    '------- Do not remove the bracketed comment lines -----
    '<Variables()> _
    Private mStateWicId As String
    ''' <summary>
    ''' InitObject sets this to Date.MinValue, so that value stands for a date never set.
    ''' DietIntake's own Verify does not check it.
    ''' </summary>
    Private mContactDate As Date
    Private mAgeCategoryId As Integer
    Private mWicStatusCode As String
    Private mCertificationStartDate As Date
    ''' <summary>
    ''' Unlike the same field in DietIntakeContact, this count starts at 0 rather than -1, and
    ''' nothing in DietIntake treats a negative value specially.
    ''' </summary>
    Private mBreastfeedingTimesPerDay As Integer
    ''' <summary>
    ''' Starts at 0 in InitObject, the same as the breastfeeding count above.
    ''' </summary>
    Private mFormulaOzsPerDay As Integer
    Private mPlannedFeedingMethodCode As String
    Private mIsEatingNonFoodItems As Boolean
    Private mIsTakingVitamins As Boolean
    Private mIsTakingIronSupplements As Boolean
    Private mIsOnASpecialDiet As Boolean
    Private mReferedToBreastfeedingCounselor As Boolean
    ''' <summary>
    ''' DietIntake has this field but DietIntakeContact does not. It is reset to an empty string at
    ''' the end of InitObject.
    ''' </summary>
    Private mAgeDescription As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    '</Variables()> _

#End Region

#Region "   Class Properties   "
    '------- Do not remove the bracketed comment lines -----
    '<Properties()> _

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    'contact date
    Public Property ContactDate() As Date
        Get
            Return mContactDate
        End Get
        Set(ByVal Value As Date)
            mContactDate = Value
        End Set
    End Property

    ''' <summary>
    ''' This property is a plain integer with no lookup against the age category classes further
    ''' down.
    ''' </summary>
    Public Property AgeCategoryId() As Integer
        Get
            Return mAgeCategoryId
        End Get
        Set(ByVal value As Integer)
            mAgeCategoryId = value
        End Set
    End Property

    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal Value As String)
            mWicStatusCode = Value
        End Set
    End Property

    Public Property CertificationStartDate() As Date
        Get
            Return mCertificationStartDate
        End Get
        Set(ByVal Value As Date)
            mCertificationStartDate = Value
        End Set
    End Property

    Public Property BreastfeedingTimesPerDay() As Integer
        Get
            Return mBreastfeedingTimesPerDay
        End Get
        Set(ByVal Value As Integer)
            mBreastfeedingTimesPerDay = Value
        End Set
    End Property

    Public Property FormulaOzsPerDay() As Integer
        Get
            Return mFormulaOzsPerDay
        End Get
        Set(ByVal Value As Integer)
            mFormulaOzsPerDay = Value
        End Set
    End Property

    Public Property PlannedFeedingMethodCode() As String
        Get
            Return mPlannedFeedingMethodCode
        End Get
        Set(ByVal Value As String)
            mPlannedFeedingMethodCode = Value
        End Set
    End Property

    Public Property IsEatingNonFoodItems() As Boolean
        Get
            Return mIsEatingNonFoodItems
        End Get
        Set(ByVal Value As Boolean)
            mIsEatingNonFoodItems = Value
        End Set
    End Property

    Public Property IsTakingVitamins() As Boolean
        Get
            Return mIsTakingVitamins
        End Get
        Set(ByVal Value As Boolean)
            mIsTakingVitamins = Value
        End Set
    End Property

    Public Property IsTakingIronSupplements() As Boolean
        Get
            Return mIsTakingIronSupplements
        End Get
        Set(ByVal Value As Boolean)
            mIsTakingIronSupplements = Value
        End Set
    End Property

    Public Property IsOnASpecialDiet() As Boolean
        Get
            Return mIsOnASpecialDiet
        End Get
        Set(ByVal Value As Boolean)
            mIsOnASpecialDiet = Value
        End Set
    End Property

    Public Property ReferedToBreastfeedingCounselor() As Boolean
        Get
            Return mReferedToBreastfeedingCounselor
        End Get
        Set(ByVal Value As Boolean)
            mReferedToBreastfeedingCounselor = Value
        End Set
    End Property

    Public Property AgeDescription() As String
        Get
            Return mAgeDescription
        End Get
        Set(ByVal value As String)
            mAgeDescription = value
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

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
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

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property
    '</Properties()> _

#End Region

#Region "   Public Methods   "

#Region "   New   "
    Public Sub New()

    End Sub
#End Region

#End Region

#Region "   Protected Methods   "

#Region "   InitObject   "
    ''' <summary>
    ''' The order matters here. FieldMappings must be assigned before FieldValues.Load reads it, and
    ''' the field resets come after both.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Each object class takes its mappings from its own mapping class. If this line were
        ' copied to another class and the name left unchanged, that class would load DietIntake's
        ' field list.
        FieldMappings = DietIntakeMapping.GetMappings
        FieldValues.Load(FieldMappings)
        '----- Do not remove the bracketed comment lines -----
        '<InitializeVariables()> _
        mStateWicId = ""
        ' Date.MinValue is the value the date checks in DietIntakeContact.Verify treat as missing.
        ' Here it only marks the field as unset.
        mContactDate = Date.MinValue
        mAgeCategoryId = 0
        mWicStatusCode = ""
        mCertificationStartDate = Date.MinValue
        mBreastfeedingTimesPerDay = 0
        mFormulaOzsPerDay = 0
        mPlannedFeedingMethodCode = ""
        mIsEatingNonFoodItems = False
        mIsTakingVitamins = False
        mIsTakingIronSupplements = False
        mIsOnASpecialDiet = False
        mReferedToBreastfeedingCounselor = False
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
        mAgeDescription = ""
        '</InitializeVariables()> _
    End Sub
#End Region

#End Region

#Region "   Private Methods   "

#End Region

#Region "   Verify   "
    ''' <summary>
    ''' No rules are added, so calling Verify on a DietIntake never records broken rules from this
    ''' class.
    ''' </summary>
    Public Overrides Sub Verify()
        ' Do Not Remove this Comment
    End Sub
#End Region


End Class
#End Region

#Region "   DietIntakes BOC   "
''' <summary>
''' A typed collection of DietIntake records that adds a lookup for the latest record by contact
''' date.
''' </summary>
Public Class DietIntakes
    Inherits BusinessObjectCollection

#Region "    Class Members  "

#End Region

#Region "   Public Methods   "

#Region "    Class Properties   "
    '------- Do not remove the bracketed comment lines -----
    '<Properties()> _
    Default Public Shadows Property Item(ByVal index As Integer) As DietIntake
        Get
            ' Shadows hides the base indexer so callers get a DietIntake without casting.
            ' DirectCast throws InvalidCastException if the stored item is some other type.
            Return DirectCast(MyBase.Item(index), DietIntake)
        End Get
        Set(ByVal value As DietIntake)
            MyBase.Item(index) = value
        End Set
    End Property
#End Region

#Region "  MostRecent   "
    ''' <summary>
    ''' Returns the record with the latest ContactDate, or Nothing when the collection is empty.
    ''' </summary>
    Public Function MostRecent() As DietIntake
        ' The empty case returns Nothing instead of throwing, so callers must test the result
        ' before using it.
        If Me.Count > 0 Then
            ' The code then reads index 0 of this same collection, so it relies on Sort reordering
            ' these items latest first. For example, contact days 2, 9 and 5 of one month give the
            ' day-9 record. After the call the collection stays in that order for later readers.
            Call Sort("ContactDate", SortDirection.Descending)
            Return Me.Item(0)
        Else
            Return Nothing
        End If
    End Function
#End Region
#End Region

#Region "   Protected Methods   "

#End Region
End Class
#End Region

#Region "   DietIntakeContact BO   "
''' <summary>
''' Holds one diet intake contact: the same intake values as DietIntake without AgeDescription, plus
''' a responses collection. Verify enforces the contact date and the infant feeding counts.
''' </summary>
Public Class DietIntakeContact
    Inherits BusinessObject

#Region "   Class Members   "
    '------- Do not remove the bracketed comment lines -----
    '<Variables()> _
    Private mStateWicId As String
    Private mContactDate As Date
    Private mAgeCategoryId As Integer
    Private mWicStatusCode As String
    Private mCertificationStartDate As Date
    ''' <summary>
    ''' Starts at -1 in InitObject. A negative value means the count was not entered, and Verify
    ''' rejects it for infants.
    ''' </summary>
    Private mBreastfeedingTimesPerDay As Integer
    ''' <summary>
    ''' Uses the same -1 convention as the breastfeeding count.
    ''' </summary>
    Private mFormulaOzsPerDay As Integer
    Private mPlannedFeedingMethodCode As String
    Private mIsEatingNonFoodItems As Boolean
    Private mIsTakingVitamins As Boolean
    Private mIsTakingIronSupplements As Boolean
    Private mIsOnASpecialDiet As Boolean
    Private mReferedToBreastfeedingCounselor As Boolean
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    '</Variables()> _
    Private mDietIntakeContactResponses As DietIntakeContactResponses

#End Region

#Region "   Class Properties   "

    '------- Do not remove the bracketed comment lines -----
    '<Properties()> _

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property ContactDate() As Date
        Get
            Return mContactDate
        End Get
        Set(ByVal Value As Date)
            mContactDate = Value
        End Set
    End Property

    Public Property AgeCategoryId() As Integer
        Get
            Return mAgeCategoryId
        End Get
        Set(ByVal value As Integer)
            mAgeCategoryId = value
        End Set
    End Property

    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal Value As String)
            mWicStatusCode = Value
        End Set
    End Property

    Public Property CertificationStartDate() As Date
        Get
            Return mCertificationStartDate
        End Get
        Set(ByVal Value As Date)
            mCertificationStartDate = Value
        End Set
    End Property

    Public Property BreastfeedingTimesPerDay() As Integer
        Get
            Return mBreastfeedingTimesPerDay
        End Get
        Set(ByVal Value As Integer)
            mBreastfeedingTimesPerDay = Value
        End Set
    End Property

    Public Property FormulaOzsPerDay() As Integer
        Get
            Return mFormulaOzsPerDay
        End Get
        Set(ByVal Value As Integer)
            mFormulaOzsPerDay = Value
        End Set
    End Property

    Public Property PlannedFeedingMethodCode() As String
        Get
            Return mPlannedFeedingMethodCode
        End Get
        Set(ByVal Value As String)
            mPlannedFeedingMethodCode = Value
        End Set
    End Property

    Public Property IsEatingNonFoodItems() As Boolean
        Get
            Return mIsEatingNonFoodItems
        End Get
        Set(ByVal Value As Boolean)
            mIsEatingNonFoodItems = Value
        End Set
    End Property

    Public Property IsTakingVitamins() As Boolean
        Get
            Return mIsTakingVitamins
        End Get
        Set(ByVal Value As Boolean)
            mIsTakingVitamins = Value
        End Set
    End Property

    Public Property IsTakingIronSupplements() As Boolean
        Get
            Return mIsTakingIronSupplements
        End Get
        Set(ByVal Value As Boolean)
            mIsTakingIronSupplements = Value
        End Set
    End Property

    Public Property IsOnASpecialDiet() As Boolean
        Get
            Return mIsOnASpecialDiet
        End Get
        Set(ByVal Value As Boolean)
            mIsOnASpecialDiet = Value
        End Set
    End Property

    Public Property ReferedToBreastfeedingCounselor() As Boolean
        Get
            Return mReferedToBreastfeedingCounselor
        End Get
        Set(ByVal Value As Boolean)
            mReferedToBreastfeedingCounselor = Value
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

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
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

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns whatever collection was last assigned, or Nothing if none was.
    ''' </summary>
    Public Property DietIntakeContactResponses() As WIC.Participant.DietIntakeContactResponses
        Get
            Return mDietIntakeContactResponses
        End Get
        Set(value As WIC.Participant.DietIntakeContactResponses)
            mDietIntakeContactResponses = value
        End Set
    End Property
    '</Properties()> _

#End Region

#Region "   Public Methods   "

#Region "   New   "
    Public Sub New()

    End Sub

#End Region

#End Region

#Region "   Protected Methods   "

#Region "   InitObject   "
    ''' <summary>
    ''' Follows the same order as the other object classes: set the mappings, load FieldValues, then
    ''' reset the fields.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = DietIntakeContactMapping.GetMappings
        FieldValues.Load(FieldMappings)
        '----- Do not remove the bracketed comment lines -----
        '<InitializeVariables()> _
        mStateWicId = ""
        mContactDate = Date.MinValue
        mAgeCategoryId = 0
        mWicStatusCode = ""
        mCertificationStartDate = Date.MinValue
        ' -1 rather than 0 lets Verify tell a missing entry from a real count of zero. With -1 an
        ' infant contact fails, while 0 passes as a valid answer of none per day.
        mBreastfeedingTimesPerDay = -1
        ' Same sentinel as above. Verify tests both counts with "< 0", so any negative value
        ' counts as missing.
        mFormulaOzsPerDay = -1
        mPlannedFeedingMethodCode = ""
        mIsEatingNonFoodItems = False
        mIsTakingVitamins = False
        mIsTakingIronSupplements = False
        mIsOnASpecialDiet = False
        mReferedToBreastfeedingCounselor = False
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
        '</InitializeVariables()> _
    End Sub
#End Region

#End Region

#Region "   Private Methods   "

#End Region

#Region "   Verify   "
    ''' <summary>
    ''' Rebuilds BrokenRules from scratch. It adds a Must-level rule for a missing contact date and,
    ''' for infant status only, for each negative feeding count.
    ''' </summary>
    Public Overrides Sub Verify()
        ' Do Not Remove this Comment
        Dim ResourceManager As ResourceManager = New ResourceManager()

        ' The list is cleared first so that calling Verify again after a correction does not keep
        ' rules from the earlier call.
        BrokenRules.Clear()
        ' Date.MinValue is the InitObject default, so a contact whose date was never set fails
        ' this check.
        If (mContactDate = Date.MinValue) Then
            ' The message comes from ResourceManager by resource number, and the placeholder is
            ' replaced with the field label. String.Replace is case-sensitive, so the resource
            ' text must contain "{Control Label}" with exactly this casing, or the label is not
            ' inserted.
            BrokenRules.Add(LevelTypeEnum.Must, ResourceManager.GetString(10032D).Replace("{Control Label}", "Contact Date"), "", "ContactDate")
        End If

        ' The feeding counts are checked only when the status code equals the Infant code. For any
        ' other status, -1 values pass without a rule.
        If mWicStatusCode = Enums.WicStatusCode.Infant Then
            ' Example: an infant contact left at the -1 default adds this rule, while an entered 0
            ' or 3 adds nothing.
            If mBreastfeedingTimesPerDay < 0 Then
                ' Both feeding-count rules use the same message resource, and both replace the
                ' lower-case placeholder "{control label}". This differs from the contact date
                ' rule above.
                BrokenRules.Add(LevelTypeEnum.Must, ResourceManager.GetString(10139D).Replace("{control label}", "Breastfeeding Times/Day"), "", "BreastFeedTimesDay")
            End If

            ' Checked on its own, so an infant contact with both counts missing gets two separate
            ' rules.
            If mFormulaOzsPerDay < 0 Then
                BrokenRules.Add(LevelTypeEnum.Must, ResourceManager.GetString(10139D).Replace("{control label}", "Formula Ozs Day"), "", "FormulaOzsDay")
            End If
        End If
    End Sub
#End Region
End Class
#End Region

#Region "    DietIntakeContacts BOC   "

''' <summary>
''' A typed collection of DietIntakeContact records with no behaviour beyond the typed indexer.
''' </summary>
Public Class DietIntakeContacts
    Inherits BusinessObjectCollection

#Region "   Class Members    "

#End Region

#Region "   Public Methods   "

#Region "    Class Properties   "
    '------- Do not remove the bracketed comment lines -----
    '<Properties()> _
    Default Public Shadows Property Item(ByVal index As Integer) As DietIntakeContact
        Get
            ' Throws InvalidCastException if the base collection holds an object that is not a
            ' DietIntakeContact.
            Return DirectCast(MyBase.Item(index), DietIntakeContact)
        End Get
        Set(ByVal Value As DietIntakeContact)
            MyBase.Item(index) = Value
        End Set
    End Property
#End Region

#End Region

#Region "   Protected Methods   "

#End Region

End Class

#End Region

#Region "    DietRecommendations BOC   "

''' <summary>
''' A typed collection of DietRecommendation records with a filter by contact date.
''' </summary>
Public Class DietRecommendations
    Inherits BusinessObjectCollection

#Region "   Class Members    "

#End Region

#Region "   Public Methods   "

#Region "    Class Properties   "
    '------- Do not remove the bracketed comment lines -----
    '<Properties()> _
    Default Public Shadows Property Item(ByVal index As Integer) As DietRecommendation
        Get
            ' The cast gives callers a DietRecommendation, so they can read ContactDate and Result
            ' directly, as FilterByContactDate does.
            Return DirectCast(MyBase.Item(index), DietRecommendation)
        End Get
        Set(ByVal Value As DietRecommendation)
            MyBase.Item(index) = Value
        End Set
    End Property
#End Region
#End Region

#Region "   Protected Methods   "

#End Region
#Region "    Filtering By Contact Date   "

    ''' <summary>
    ''' Builds a new collection holding the items whose ContactDate equals the given date, in their
    ''' current order. The collection it is called on is left unchanged.
    ''' </summary>
    Public Function FilterByContactDate(contactDate As Date) As DietRecommendations
        ' A collection is always returned, even when nothing matches, so callers get an empty
        ' collection rather than Nothing.
        Dim returnResults As New DietRecommendations

        ' When Count is 0 the range 0 To -1 is empty, so the loop body never runs.
        For index As Integer = 0 To Me.Count - 1
            ' Date equality compares the full value, time of day included. A recommendation
            ' stamped 10:00 does not match a date passed in at midnight of the same day.
            If Me.Item(index).ContactDate = contactDate Then
                ' Items are added in index order, so the result keeps the source collection's
                ' order.
                returnResults.Add(Item(index))
            End If

        Next

        Return returnResults
    End Function

#End Region
End Class
#End Region

#Region "   DietIntakeFoodCategory BO   "
''' <summary>
''' Holds one food category entry: a recommendation id, a food category id, an age category, a
''' recommended amount and a food description.
''' </summary>
Public Class DietIntakeFoodCategory
    Inherits BusinessObject

#Region "   Class Members    "
    '------- Do not remove the bracketed comment lines -----
    '<Variables()> _
    Private mDiRecommendationID As Integer
    Private mDiFoodCategoryID As Integer
    ''' <summary>
    ''' This one field backs two properties, DiAgeCategoryID and AgeCategoryID.
    ''' </summary>
    Private mAgeCategoryID As Integer
    Private mRecommendedAmount As Integer
    Private mFoodDescription As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    '</Variables()> _

#End Region

#Region "    Class Properties   "

    '------- Do not remove the bracketed comment lines -----
    '<Properties()> _

    Public Property DiRecommendationID() As Integer
        Get
            Return mDiRecommendationID
        End Get
        Set(ByVal Value As Integer)
            mDiRecommendationID = Value
        End Set
    End Property

    Public Property DiFoodCategoryID() As Integer
        Get
            Return mDiFoodCategoryID
        End Get
        Set(ByVal Value As Integer)
            mDiFoodCategoryID = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the same field as AgeCategoryID, so setting either property changes the
    ''' value seen through the other.
    ''' </summary>
    Public Property DiAgeCategoryID() As Integer
        Get
            Return mAgeCategoryID
        End Get
        Set(ByVal Value As Integer)
            mAgeCategoryID = Value
        End Set
    End Property

    Public Property RecommendedAmount() As Integer
        Get
            Return mRecommendedAmount
        End Get
        Set(ByVal Value As Integer)
            mRecommendedAmount = Value
        End Set
    End Property
    ''' <summary>
    ''' Shares mAgeCategoryID with DiAgeCategoryID, described above.
    ''' </summary>
    Public Property AgeCategoryID() As Integer
        Get
            Return mAgeCategoryID
        End Get
        Set(value As Integer)
            mAgeCategoryID = value
        End Set
    End Property

    Public Property FoodDescription() As String
        Get
            Return mFoodDescription
        End Get
        Set(ByVal Value As String)
            mFoodDescription = Value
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

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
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

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property
    '</Properties()> _

#End Region

#Region "   Public Methods   "

#Region "    New   "
    Public Sub New()

    End Sub
#End Region

#End Region

#Region "   Protected Methods   "
#Region "    InitObject   "
    ''' <summary>
    ''' Resets mAgeCategoryID once, which clears both age category properties.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = DietIntakeFoodCategoryMapping.GetMappings
        FieldValues.Load(FieldMappings)
        '----- Do not remove the bracketed comment lines -----
        '<InitializeVariables()> _
        mDiRecommendationID = 0
        mDiFoodCategoryID = 0
        mAgeCategoryID = 0
        mRecommendedAmount = 0
        mFoodDescription = ""
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
        '</InitializeVariables()> _
    End Sub
#End Region
#End Region

#Region "   Private Methods   "

#End Region

#Region "   Verify   "
    Public Overrides Sub Verify()
        ' Do Not Remove this Comment
    End Sub
#End Region

End Class
#End Region


#Region "   DietRecommendation BO   "
''' <summary>
''' Pairs a recommended amount for a food category with the amount reported at a contact, and
''' derives Result from the two.
''' </summary>
Public Class DietRecommendation
    Inherits BusinessObject

#Region "   Class Members   "

    '------- Do not remove the bracketed comment lines -----
    '<Variables()> _
    Private mDiRecommendationID As Integer
    Private mDiFoodCategoryID As Integer
    Private mAgeCategoryID As Integer
    Private mRecommendedAmount As Integer
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    '</Variables()> _

    Private mFoodDescription As String
    ''' <summary>
    ''' This field and the three below sit outside the Variables block but are still reset at the
    ''' end of InitObject.
    ''' </summary>
    Private mReported As Integer
    Private mContactDate As Date
    Private mStateWicID As String
#End Region

#Region "   Class Properties   "
    '------- Do not remove the bracketed comment lines -----

    '<Properties()> _

    Public Property DiRecommendationID() As Integer
        Get
            Return mDiRecommendationID
        End Get
        Set(value As Integer)
            mDiRecommendationID = value
        End Set
    End Property

    Public Property DiFoodCategoryID() As Integer
        Get
            Return mDiFoodCategoryID
        End Get
        Set(value As Integer)
            mDiFoodCategoryID = value
        End Set
    End Property

    Public Property RecommendedAmount() As Integer
        Get
            Return mRecommendedAmount
        End Get
        Set(value As Integer)
            mRecommendedAmount = value
        End Set
    End Property

    Public Property FoodDescription() As String
        Get
            Return mFoodDescription
        End Get
        Set(value As String)
            mFoodDescription = value
        End Set
    End Property

    ''' <summary>
    ''' Compares Reported with RecommendedAmount. It returns "+" when more was reported, "-" when
    ''' less, and "OK" when they are equal.
    ''' </summary>
    Public ReadOnly Property Result() As String
        Get
            ' Example: with 2 recommended, a report of 3 gives "+", 1 gives "-", and 2 gives "OK".
            ' Both values start at 0 after InitObject, so a fresh object reads "OK".
            If mReported > mRecommendedAmount Then
                Return "+"
            ElseIf mReported < mRecommendedAmount Then
                Return "-"
            ElseIf mReported = mRecommendedAmount Then
                Return "OK"
            Else
                Return ""
            End If
        End Get

    End Property
    Public Property Reported() As Integer
        Get
            Return mReported
        End Get
        Set(value As Integer)
            mReported = value
        End Set
    End Property

    Public Property ContactDate() As Date
        Get
            Return mContactDate
        End Get
        Set(value As Date)
            mContactDate = value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicID
        End Get
        Set(value As String)
            mStateWicID = value
        End Set
    End Property

    Public Property AgeCategoryID() As Integer
        Get
            Return mAgeCategoryID
        End Get
        Set(value As Integer)
            mAgeCategoryID = value
        End Set
    End Property


#End Region

#Region "   Public Methods   "

#Region "   New   "
    Public Sub New()
    End Sub
#End Region

#End Region

#Region "   Protected Methods   "

#Region "   InitObject   "
    ''' <summary>
    ''' Same order as the other classes: mappings, FieldValues, then field resets, including the
    ''' fields outside the marker block.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = DietRecommendationMapping.GetMappings
        FieldValues.Load(FieldMappings)
        '----- Do not remove the bracketed comment lines -----
        '<InitializeVariables()> _
        mDiRecommendationID = 0
        mDiFoodCategoryID = 0
        mAgeCategoryID = 0
        mRecommendedAmount = 0
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
        '</InitializeVariables()> _

        mFoodDescription = ""
        ' Resetting Reported to 0 means Result compares 0 with the recommended amount until a
        ' reported value is set.
        mReported = 0
        mStateWicID = ""
        mContactDate = Date.MinValue
    End Sub
#End Region

#End Region

#Region "   Verify   "
    Public Overrides Sub Verify()
        ' Do Not Remove this Comment
    End Sub
#End Region

End Class
#End Region


#Region "   DietIntakeContactResponse BO   "

''' <summary>
''' Holds one response for a contact: a StateWicId, a contact date, a recommendation id and a unit
''' count.
''' </summary>
Public Class DietIntakeContactResponse
    Inherits BusinessObject

#Region "   Class Members    "
    '------- Do not remove the bracketed comment lines -----
    '<Variables()> _
    Private mStateWicId As String
    Private mContactDate As Date
    Private mDiRecommendationID As Integer
    ''' <summary>
    ''' No range is enforced on this count, since Verify adds no rules.
    ''' </summary>
    Private mUnits As Integer
    Private mCreateuserid As String
    Private mCreatedttm As Date
    Private mModifyuserid As String
    Private mModifydttm As Date
    '</Variables()> _

#End Region

#Region "   Class Properties   "
    '------- Do not remove the bracketed comment lines -----

    '<Properties()> _

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(value As String)
            mStateWicId = value
        End Set
    End Property

    Public Property ContactDate() As Date
        Get
            Return mContactDate
        End Get
        Set(value As Date)
            mContactDate = value
        End Set
    End Property

    Public Property DiRecommendationID() As Integer
        Get
            Return mDiRecommendationID
        End Get
        Set(value As Integer)
            mDiRecommendationID = value
        End Set
    End Property

    Public Property Units() As Integer
        Get
            Return mUnits
        End Get
        Set(value As Integer)
            mUnits = value
        End Set
    End Property
    ''' <summary>
    ''' The audit property names here are Createuserid, Createdttm, Modifyuserid and Modifydttm. The
    ''' other classes use CreateUserId and CreateDate, so code written against one form does not
    ''' compile against the other.
    ''' </summary>
    Public Property Createuserid() As String
        Get
            Return mCreateuserid
        End Get
        Set(value As String)
            mCreateuserid = value
        End Set
    End Property

    Public Property Createdttm() As Date
        Get
            Return mCreatedttm
        End Get
        Set(value As Date)
            mCreatedttm = value
        End Set
    End Property
    Public Property Modifyuserid() As String
        Get
            Return mModifyuserid
        End Get
        Set(value As String)
            mModifyuserid = value
        End Set
    End Property

    Public Property Modifydttm() As Date
        Get
            Return mModifydttm
        End Get
        Set(value As Date)
            mModifydttm = value
        End Set
    End Property

#End Region

#Region "   Public Methods   "

#Region "   New   "
    Public Sub New()
    End Sub
#End Region

#End Region

#Region "   Protected Methods   "
#Region "   InitObject   "
    ''' <summary>
    ''' Takes its mappings from DietIntakeContactResponseMapping, then resets every field, leaving
    ''' the unit count at 0.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = DietIntakeContactResponseMapping.GetMappings
        FieldValues.Load(FieldMappings)
        '----- Do not remove the bracketed comment lines -----
        '<InitializeVariables()> _
        mStateWicId = ""
        mContactDate = Date.MinValue
        mDiRecommendationID = 0
        mUnits = 0
        mCreateuserid = ""
        mCreatedttm = Date.MinValue
        mModifyuserid = ""
        mModifydttm = Date.MinValue
        '</InitializeVariables()> _
    End Sub
#End Region
#End Region

#Region "   Private Methods   "

#End Region

#Region "   Verify   "
    Public Overrides Sub Verify()
        ' Do Not Remove this Comment
    End Sub
#End Region

End Class
#End Region

#Region "    DietIntakeContactResponses BOC   "

''' <summary>
''' A typed collection of DietIntakeContactResponse records. DietIntakeContact holds an instance of
''' it.
''' </summary>
Public Class DietIntakeContactResponses
    Inherits BusinessObjectCollection

#Region "   Class Members    "

#End Region

#Region "   Public Methods   "

#Region "   Class Properties   "
    '------- Do not remove the bracketed comment lines -----
    '<Properties()> _
    Default Public Shadows Property Item(ByVal index As Integer) As DietIntakeContactResponse
        Get
            ' Throws InvalidCastException if a stored item is not a DietIntakeContactResponse.
            Return DirectCast(MyBase.Item(index), DietIntakeContactResponse)
        End Get
        Set(ByVal Value As DietIntakeContactResponse)
            MyBase.Item(index) = Value
        End Set
    End Property
#End Region

#Region "   BO Methods   "

#End Region

#Region "   BOC Methods  "

#End Region

#End Region

#Region "   Protected Methods   "

#End Region

End Class

#End Region

#Region "   DietIntakeContactItem BO   "
''' <summary>
''' A minimal object with only a contact date and a description. Unlike the other classes, it has no
''' audit fields and no bracketed marker lines.
''' </summary>
Public Class DietIntakeContactItem
    Inherits BusinessObject

#Region "   Class Members   "

    Private mContactDate As Date
    Private mDescription As String

    Public Property ContactDate() As Date
        Get
            Return mContactDate
        End Get
        Set(ByVal Value As Date)
            mContactDate = Value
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

#End Region

#Region "   Public Methods   "

#Region "   New   "
    Public Sub New()
    End Sub
#End Region

#End Region

#Region "   Protected Methods   "
#Region "   InitObject   "
    ''' <summary>
    ''' The fields are reset after FieldValues.Load, as in the other classes, though without the
    ''' marker comments.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = DietIntakeContactItemMapping.GetMappings
        FieldValues.Load(FieldMappings)
        mContactDate = Date.MinValue
        mDescription = ""
    End Sub
#End Region
#End Region

#Region "   Private Methods   "

#End Region

#Region "   Verify   "
    Public Overrides Sub Verify()
        ' Do Not Remove this Comment
    End Sub
#End Region

End Class
#End Region

#Region "   DietIntakeContactItems BOC   "

''' <summary>
''' A typed collection of DietIntakeContactItem objects.
''' </summary>
Public Class DietIntakeContactItems
    Inherits BusinessObjectCollection

#Region "   Class Members    "

#End Region

#Region "   Public Methods   "

#Region "   Class Properties   "
    '------- Do not remove the bracketed comment lines -----
    '<Properties()> _
    Default Public Shadows Property Item(ByVal index As Integer) As DietIntakeContactItem
        Get
            Return DirectCast(MyBase.Item(index), DietIntakeContactItem)
        End Get
        Set(ByVal Value As DietIntakeContactItem)
            MyBase.Item(index) = Value
        End Set
    End Property
#End Region
#End Region

#Region "   Protected Methods   "

#End Region
End Class

#End Region

#Region "    DietIntakeFoodCategories BOC   "

''' <summary>
''' A typed collection of DietIntakeFoodCategory objects.
''' </summary>
Public Class DietIntakeFoodCategories
    Inherits BusinessObjectCollection

#Region "   Class Members    "

#End Region

#Region "   Public Methods   "

#Region "   Class Properties   "
    '------- Do not remove the bracketed comment lines -----
    '<Properties()> _
    Default Public Shadows Property Item(ByVal index As Integer) As DietIntakeFoodCategory
        Get
            ' Returns a DietIntakeFoodCategory, whose two age category properties read the same
            ' field.
            Return DirectCast(MyBase.Item(index), DietIntakeFoodCategory)
        End Get
        Set(ByVal Value As DietIntakeFoodCategory)
            MyBase.Item(index) = Value
        End Set
    End Property
#End Region
#End Region

#Region "   Protected Methods   "

#End Region

End Class

#End Region

#Region "   DietIntakeAgeCategory BO   "
''' <summary>
''' Holds one age category: an id, a WIC status code, a description, a method code, minimum and
''' maximum ages, and a sort value.
''' </summary>
Public Class DietIntakeAgeCategory
    Inherits BusinessObject

#Region "   Class Members    "
    '------- Do not remove the bracketed comment lines -----
    '<Variables()> _
    Private mAgeCategoryId As Integer
    Private mWicStatusCode As String
    Private mDescription As String
    Private mAgeMethodCode As String
    ''' <summary>
    ''' InitObject sets both bounds to 0, and no rule here relates MinAge to MaxAge because Verify
    ''' is empty.
    ''' </summary>
    Private mMinAge As Integer
    Private mMaxAge As Integer
    ''' <summary>
    ''' Stored as given. Nothing in this file sorts by it.
    ''' </summary>
    Private mSortValue As Integer
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    '</Variables()> _

#End Region

#Region "    Class Properties   "

    '------- Do not remove the bracketed comment lines -----
    '<Properties()> _

    Public Property AgeCategoryId() As Integer
        Get
            Return mAgeCategoryId
        End Get
        Set(ByVal Value As Integer)
            mAgeCategoryId = Value
        End Set
    End Property

    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal Value As String)
            mWicStatusCode = Value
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

    Public Property AgeMethodCode() As String
        Get
            Return mAgeMethodCode
        End Get
        Set(ByVal Value As String)
            mAgeMethodCode = Value
        End Set
    End Property

    Public Property MinAge() As Integer
        Get
            Return mMinAge
        End Get
        Set(ByVal Value As Integer)
            mMinAge = Value
        End Set
    End Property

    Public Property MaxAge() As Integer
        Get
            Return mMaxAge
        End Get
        Set(ByVal Value As Integer)
            mMaxAge = Value
        End Set
    End Property

    Public Property SortValue() As Integer
        Get
            Return mSortValue
        End Get
        Set(ByVal Value As Integer)
            mSortValue = Value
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

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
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

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property
    '</Properties()> _

#End Region

#Region "   Public Methods   "

#Region "    New   "
    Public Sub New()

    End Sub
#End Region

#End Region

#Region "   Protected Methods   "
#Region "   InitObject   "
    ''' <summary>
    ''' Same mapping-then-reset order as the other object classes.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = DietIntakeAgeCategoryMapping.GetMappings
        FieldValues.Load(FieldMappings)
        '----- Do not remove the bracketed comment lines -----
        '<InitializeVariables()> _
        mAgeCategoryId = 0
        mWicStatusCode = ""
        mDescription = ""
        mAgeMethodCode = ""
        mMinAge = 0
        mMaxAge = 0
        mSortValue = 0
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
        '</InitializeVariables()> _
    End Sub
#End Region
#End Region

#Region "   Private Methods   "

#End Region

#Region "   Verify   "
    ''' <summary>
    ''' Adds no rules, so any combination of age bounds and codes passes.
    ''' </summary>
    Public Overrides Sub Verify()
        ' Do Not Remove this Comment
    End Sub
#End Region


End Class
#End Region

#Region "    DietIntakeAgeCategories BOC   "

''' <summary>
''' A typed collection of DietIntakeAgeCategory objects.
''' </summary>
Public Class DietIntakeAgeCategories
    Inherits BusinessObjectCollection

#Region "    Class Members  "

#End Region

#Region "   Public Methods   "

#Region "    Class Properties   "
    '------- Do not remove the bracketed comment lines -----
    '<Properties()> _
    Default Public Shadows Property Item(ByVal index As Integer) As DietIntakeAgeCategory
        Get
            ' Throws InvalidCastException if a stored item is not a DietIntakeAgeCategory.
            Return DirectCast(MyBase.Item(index), DietIntakeAgeCategory)
        End Get
        Set(ByVal Value As DietIntakeAgeCategory)
            MyBase.Item(index) = Value
        End Set
    End Property
#End Region

#End Region

#Region "   Protected Methods   "

#End Region

End Class

#End Region
