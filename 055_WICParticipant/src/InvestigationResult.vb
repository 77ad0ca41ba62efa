' Defines two pairs of record and typed-collection classes that carry two parallel sets of person
' fields, suffixed 1 and 2 (state WIC id, household, name parts, gender, date of birth), together
' with participation, agency, service-site and investigation code and date values.
' InvestigationResult also holds DualEnrollPrintCym and create/modify audit fields.
' InvestigationResultListItem drops those and adds agency and service-site names, plus a read-only
' ParticipationDate string built from ParticipationCYM on every read. Each record class takes its
' column layout from its own mapping class in InitObject, loads FieldValues from that layout, and
' then resets every backing field to zero, an empty string or Date.MinValue.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Collections
Imports DRALENIA.BPDS.DataAccess

Public Class InvestigationResults
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' This shadowed typed indexer reads by casting the stored item with CType, which throws
    ''' InvalidCastException for an item of another type and passes Nothing through. It writes by
    ''' storing into the base collection at the same index. Code that holds the collection as
    ''' BusinessObjectCollection bypasses it and gets the base indexer.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As InvestigationResult
        Get
            Return CType(MyBase.Item(index), InvestigationResult)
        End Get
        Set(ByVal Value As InvestigationResult)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class


''' <summary>
''' Record form of an investigation result. Compared with InvestigationResultListItem, it adds
''' DualEnrollPrintCym and the create/modify fields and lacks agency and service-site names.
''' </summary>
Public Class InvestigationResult
    Inherits BusinessObject

    ''' <summary>
    ''' First person's fields. Each one has a field of the same type in the second set below.
    ''' </summary>
    Private mStateWicId1 As String
    Private mHousehold1 As String
    Private mLastName1 As String
    Private mFirstName1 As String
    Private mMiddileInitial1 As String
    Private mGender1 As String
    Private mDateOfBirth1 As Date

    ''' <summary>
    ''' Second person's fields mirror the first set, but the household field is named HouseholdId2
    ''' while its counterpart is Household1, so code that pairs them by name must allow for the
    ''' difference.
    ''' </summary>
    Private mStateWicId2 As String
    Private mHouseholdId2 As String
    Private mLastName2 As String
    Private mFirstName2 As String
    Private mMiddileInitial2 As String
    Private mGender2 As String
    Private mDateOfBirth2 As Date

    ''' <summary>
    ''' The CYM values are kept as Integer, so InitObject starts them at 0 rather than at an empty
    ''' string.
    ''' </summary>
    Private mDualEnrollPrintCym As Integer
    Private mParticipationCYM As Integer
    Private mAgencyId As String
    Private mServiceSiteId As String
    Private mCymlastReported As Integer

    Private mInvestigationCode As String
    Private mInvestigationDate As Date

    ''' <summary>
    ''' Audit fields. This class only initialises and exposes them and never fills them itself.
    ''' </summary>
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date


    Public Property StateWicId1() As String
        Get
            Return mStateWicId1
        End Get
        Set(ByVal Value As String)
            mStateWicId1 = Value
        End Set
    End Property

    Public Property Household1() As String
        Get
            Return mHousehold1
        End Get
        Set(ByVal Value As String)
            mHousehold1 = Value
        End Set
    End Property

    Public Property LastName1() As String
        Get
            Return mLastName1
        End Get
        Set(ByVal Value As String)
            mLastName1 = Value
        End Set
    End Property

    Public Property FirstName1() As String
        Get
            Return mFirstName1
        End Get
        Set(ByVal Value As String)
            mFirstName1 = Value
        End Set
    End Property

    Public Property MiddileInitial1() As String
        Get
            Return mMiddileInitial1
        End Get
        Set(ByVal Value As String)
            mMiddileInitial1 = Value
        End Set
    End Property

    Public Property Gender1() As String
        Get
            Return mGender1
        End Get
        Set(ByVal Value As String)
            mGender1 = Value
        End Set
    End Property

    Public Property DateOfBirth1() As Date
        Get
            Return mDateOfBirth1
        End Get
        Set(ByVal Value As Date)
            mDateOfBirth1 = Value
        End Set
    End Property

    Public Property StateWicId2() As String
        Get
            Return mStateWicId2
        End Get
        Set(ByVal Value As String)
            mStateWicId2 = Value
        End Set
    End Property

    Public Property HouseholdId2() As String
        Get
            Return mHouseholdId2
        End Get
        Set(ByVal Value As String)
            mHouseholdId2 = Value
        End Set
    End Property

    Public Property LastName2() As String
        Get
            Return mLastName2
        End Get
        Set(ByVal Value As String)
            mLastName2 = Value
        End Set
    End Property

    Public Property FirstName2() As String
        Get
            Return mFirstName2
        End Get
        Set(ByVal Value As String)
            mFirstName2 = Value
        End Set
    End Property

    Public Property MiddileInitial2() As String
        Get
            Return mMiddileInitial2
        End Get
        Set(ByVal Value As String)
            mMiddileInitial2 = Value
        End Set
    End Property

    Public Property Gender2() As String
        Get
            Return mGender2
        End Get
        Set(ByVal Value As String)
            mGender2 = Value
        End Set
    End Property

    Public Property DateOfBirth2() As Date
        Get
            Return mDateOfBirth2
        End Get
        Set(ByVal Value As Date)
            mDateOfBirth2 = Value
        End Set
    End Property

    ''' <summary>
    ''' DualEnrollPrintCym has no counterpart in InvestigationResultListItem.
    ''' </summary>
    Public Property DualEnrollPrintCym() As Integer
        Get
            Return mDualEnrollPrintCym
        End Get
        Set(ByVal Value As Integer)
            mDualEnrollPrintCym = Value
        End Set
    End Property

    Public Property ParticipationCYM() As Integer
        Get
            Return mParticipationCYM
        End Get
        Set(ByVal Value As Integer)
            mParticipationCYM = Value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public Property ServiceSiteId() As String
        Get
            Return mServiceSiteId
        End Get
        Set(ByVal Value As String)
            mServiceSiteId = Value
        End Set
    End Property

    Public Property CymlastReported() As Integer
        Get
            Return mCymlastReported
        End Get
        Set(ByVal Value As Integer)
            mCymlastReported = Value
        End Set
    End Property

    Public Property InvestigationCode() As String
        Get
            Return mInvestigationCode
        End Get
        Set(ByVal Value As String)
            mInvestigationCode = Value
        End Set
    End Property

    Public Property InvestigationDate() As Date
        Get
            Return mInvestigationDate
        End Get
        Set(ByVal Value As Date)
            mInvestigationDate = Value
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


    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overrides Sub InitObject()

        ' FieldMappings is assigned before the Load call below because Load receives it as its
        ' argument. This uses InvestigationResultMapping, not the list-item mapping used by
        ' InvestigationResultListItem.
        FieldMappings = WIC.Participant.Mapping.InvestigationResultMapping.GetMappings()


        ' FieldValues is filled from the mappings just assigned. The backing fields below are
        ' separate members and are reset afterwards, whatever Load put into FieldValues.
        FieldValues.Load(FieldMappings)

        ' Strings begin as "" rather than Nothing, so properties such as LastName1 can be compared
        ' or concatenated on a new object without null checks. Dates begin at Date.MinValue, which
        ' callers can compare against to tell that no date has been set.
        mStateWicId1 = ""
        mHousehold1 = ""
        mLastName1 = ""
        mFirstName1 = ""
        mMiddileInitial1 = ""
        mGender1 = ""
        mDateOfBirth1 = Date.MinValue

        ' The second person's fields get the same defaults as the first, so the two sets start out
        ' alike on a new object.
        mStateWicId2 = ""
        mHouseholdId2 = ""
        mLastName2 = ""
        mFirstName2 = ""
        mMiddileInitial2 = ""
        mGender2 = ""
        mDateOfBirth2 = Date.MinValue


        mDualEnrollPrintCym = 0
        mParticipationCYM = 0

        mAgencyId = ""
        mServiceSiteId = ""
        mCymlastReported = 0

        ' A new record carries an empty InvestigationCode and an InvestigationDate of
        ' Date.MinValue until both are set.
        mInvestigationCode = ""
        mInvestigationDate = Date.MinValue


        ' Audit fields are reset last. Like every other field, they are overwritten each time
        ' InitObject runs.
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
    End Sub

    Public Overrides Sub Verify()

    End Sub
End Class


''' <summary>
''' Typed collection of InvestigationResultListItem, the display form of an investigation result.
''' </summary>
Public Class InvestigationResultListItems
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Follows the same shadowed-indexer pattern as InvestigationResults: reads are typed through
    ''' CType, and writes go straight to the base collection at that index.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As InvestigationResultListItem
        Get
            Return CType(MyBase.Item(index), InvestigationResultListItem)
        End Get
        Set(ByVal Value As InvestigationResultListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class


''' <summary>
''' Display row for an investigation result. It repeats the two person field sets and the
''' investigation values of InvestigationResult, adds AgencyName and ServiceSiteName, and has no
''' audit fields or DualEnrollPrintCym.
''' </summary>
Public Class InvestigationResultListItem
    Inherits BusinessObject

    Private mStateWicId1 As String
    Private mHousehold1 As String
    Private mLastName1 As String
    Private mFirstName1 As String
    Private mMiddileInitial1 As String
    Private mGender1 As String
    Private mDateOfBirth1 As Date

    Private mStateWicId2 As String
    Private mHouseholdId2 As String
    Private mLastName2 As String
    Private mFirstName2 As String
    Private mMiddileInitial2 As String
    Private mGender2 As String
    Private mDateOfBirth2 As Date

    ''' <summary>
    ''' ParticipationCYM is the only input to the read-only ParticipationDate, so changing it
    ''' changes what ParticipationDate returns on the next read.
    ''' </summary>
    Private mParticipationCYM As Integer

    ''' <summary>
    ''' Agency and service-site names sit beside their ids here, whereas InvestigationResult carries
    ''' only the ids.
    ''' </summary>
    Private mAgencyId As String
    Private mAgencyName As String
    Private mServiceSiteId As String
    Private mServiceSiteName As String
    ''' <summary>
    ''' This field is spelled CymlLstReported here but CymlastReported on InvestigationResult, so
    ''' copying between the two classes must map it explicitly.
    ''' </summary>
    Private mCymlLstReported As Integer

    Private mInvestigationCode As String
    Private mInvestigationDate As Date

    'for display
    Private mParticipationDate As String


    ''' <summary>
    ''' Recomputed on every read: the integer ParticipationCYM is turned into its decimal string and
    ''' passed to WIC.Common.Utilities.ConvertStringToMonthYear, and the result is stored in
    ''' mParticipationDate and returned. For example, a ParticipationCYM of 200601 passes "200601",
    ''' and the default of 0 passes "0". Because mParticipationDate is overwritten on each read and
    ''' is read nowhere else in this class, the value always follows the current ParticipationCYM.
    ''' </summary>
    Public ReadOnly Property ParticipationDate() As String
        Get
            mParticipationDate = WIC.Common.Utilities.ConvertStringToMonthYear(mParticipationCYM.ToString)
            Return mParticipationDate
        End Get
    End Property


    Public Property StateWicId1() As String
        Get
            Return mStateWicId1
        End Get
        Set(ByVal Value As String)
            mStateWicId1 = Value
        End Set
    End Property

    Public Property Household1() As String
        Get
            Return mHousehold1
        End Get
        Set(ByVal Value As String)
            mHousehold1 = Value
        End Set
    End Property

    Public Property LastName1() As String
        Get
            Return mLastName1
        End Get
        Set(ByVal Value As String)
            mLastName1 = Value
        End Set
    End Property

    Public Property FirstName1() As String
        Get
            Return mFirstName1
        End Get
        Set(ByVal Value As String)
            mFirstName1 = Value
        End Set
    End Property

    Public Property MiddileInitial1() As String
        Get
            Return mMiddileInitial1
        End Get
        Set(ByVal Value As String)
            mMiddileInitial1 = Value
        End Set
    End Property

    Public Property Gender1() As String
        Get
            Return mGender1
        End Get
        Set(ByVal Value As String)
            mGender1 = Value
        End Set
    End Property

    Public Property DateOfBirth1() As Date
        Get
            Return mDateOfBirth1
        End Get
        Set(ByVal Value As Date)
            mDateOfBirth1 = Value
        End Set
    End Property

    Public Property StateWicId2() As String
        Get
            Return mStateWicId2
        End Get
        Set(ByVal Value As String)
            mStateWicId2 = Value
        End Set
    End Property

    Public Property HouseholdId2() As String
        Get
            Return mHouseholdId2
        End Get
        Set(ByVal Value As String)
            mHouseholdId2 = Value
        End Set
    End Property

    Public Property LastName2() As String
        Get
            Return mLastName2
        End Get
        Set(ByVal Value As String)
            mLastName2 = Value
        End Set
    End Property

    Public Property FirstName2() As String
        Get
            Return mFirstName2
        End Get
        Set(ByVal Value As String)
            mFirstName2 = Value
        End Set
    End Property

    Public Property MiddileInitial2() As String
        Get
            Return mMiddileInitial2
        End Get
        Set(ByVal Value As String)
            mMiddileInitial2 = Value
        End Set
    End Property

    Public Property Gender2() As String
        Get
            Return mGender2
        End Get
        Set(ByVal Value As String)
            mGender2 = Value
        End Set
    End Property

    Public Property DateOfBirth2() As Date
        Get
            Return mDateOfBirth2
        End Get
        Set(ByVal Value As Date)
            mDateOfBirth2 = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting ParticipationCYM is the only way to change ParticipationDate, which has no setter of
    ''' its own.
    ''' </summary>
    Public Property ParticipationCYM() As Integer
        Get
            Return mParticipationCYM
        End Get
        Set(ByVal Value As Integer)
            mParticipationCYM = Value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal Value As String)
            mAgencyName = Value
        End Set
    End Property

    Public Property ServiceSiteId() As String
        Get
            Return mServiceSiteId
        End Get
        Set(ByVal Value As String)
            mServiceSiteId = Value
        End Set
    End Property

    Public Property ServiceSiteName() As String
        Get
            Return mServiceSiteName
        End Get
        Set(ByVal Value As String)
            mServiceSiteName = Value
        End Set
    End Property

    Public Property CymlLstReported() As Integer
        Get
            Return mCymlLstReported
        End Get
        Set(ByVal Value As Integer)
            mCymlLstReported = Value
        End Set
    End Property

    Public Property InvestigationCode() As String
        Get
            Return mInvestigationCode
        End Get
        Set(ByVal Value As String)
            mInvestigationCode = Value
        End Set
    End Property

    Public Property InvestigationDate() As Date
        Get
            Return mInvestigationDate
        End Get
        Set(ByVal Value As Date)
            mInvestigationDate = Value
        End Set
    End Property


    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overrides Sub InitObject()

        ' Uses InvestigationResultListItemMapping, a different layout from
        ' InvestigationResultMapping. It is assigned here because FieldValues.Load reads it on the
        ' next step.
        FieldMappings = WIC.Participant.Mapping.InvestigationResultListItemMapping.GetMappings()

        FieldValues.Load(FieldMappings)

        ' Shared fields get the same defaults as on InvestigationResult: "" for strings,
        ' Date.MinValue for dates and 0 for integers.
        mStateWicId1 = ""
        mHousehold1 = ""
        mLastName1 = ""
        mFirstName1 = ""
        mMiddileInitial1 = ""
        mGender1 = ""
        mDateOfBirth1 = Date.MinValue

        mStateWicId2 = ""
        mHouseholdId2 = ""
        mLastName2 = ""
        mFirstName2 = ""
        mMiddileInitial2 = ""
        mGender2 = ""
        mDateOfBirth2 = Date.MinValue

        mParticipationCYM = 0

        mAgencyId = ""
        ' The display names start empty like the ids, so a new row shows blank names rather than
        ' Nothing.
        mAgencyName = ""

        mServiceSiteId = ""
        mServiceSiteName = ""

        mCymlLstReported = 0

        mInvestigationCode = ""
        mInvestigationDate = Date.MinValue
    End Sub

    Public Overrides Sub Verify()

    End Sub
End Class
