' Defines the shared base for vendor events and follow-up activities: common audit and date
' fields, a FollowupActivities child collection, and capability flags that decide whether an
' occurrence may be added, deleted, edited, reassigned or viewed. Assigning Type runs
' SetCapabilities, which picks default flags, adjusts them per event or follow-up type and builds
' the lock-type lists. SupportsDelete and SupportsEdit then combine the flag, a search of the
' descendant tree for any locking type, and a recursive check of each child; SupportsReassign
' skips the lock types. After InitObject every flag is False until Type is assigned.
Imports DRALENIA.BPDS


Public MustInherit Class Occurence
    Inherits BusinessObject

    Protected mOccurenceID As Integer

    Public Tag As Object

    ''' <summary>
    ''' False here; GetNewObjectOfSameType reads this to choose between a new VendorEvent and a new
    ''' FollowupActivity.
    ''' </summary>
    Public Overridable ReadOnly Property IsEvent() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Property OccurenceID() As Integer
        Get
            Return mOccurenceID
        End Get
        Set(ByVal Value As Integer)
            mOccurenceID = Value
        End Set
    End Property

    Private mVendorId As String
    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Private mStartDate As Date
    Public Property StartDate() As Date
        Get
            Return mStartDate
        End Get
        Set(ByVal Value As Date)
            mStartDate = Value
        End Set
    End Property

    Private mType As Integer
    ''' <summary>
    ''' Type is an integer that SetCapabilities checks against both EventsTypeEnum and
    ''' FollowupActivitiesTypeEnum values.
    ''' </summary>
    Public Property Type() As Integer
        Get
            Return mType
        End Get
        Set(ByVal Value As Integer)
            mType = Value
            ' Every assignment recomputes all five capability flags and both lock lists from the
            ' new type, discarding any earlier values.
            SetCapabilities()
        End Set
    End Property

    Private mSanctionPoints As Integer
    Public Property SanctionPoints() As Integer
        Get
            Return mSanctionPoints
        End Get
        Set(ByVal Value As Integer)
            mSanctionPoints = Value
        End Set
    End Property

    Private mActionDate As Date
    Public Property ActionDate() As Date
        Get
            Return mActionDate
        End Get
        Set(ByVal Value As Date)
            mActionDate = Value
        End Set
    End Property

    Private mExpirationDate As Date
    Public Property ExpirationDate() As Date
        Get
            Return mExpirationDate
        End Get
        Set(ByVal Value As Date)
            mExpirationDate = Value
        End Set
    End Property

    Private mUserId As String
    Public Property UserId() As String
        Get
            Return mUserId
        End Get
        Set(ByVal Value As String)
            mUserId = Value
        End Set
    End Property

    Private mUpdateRecordCode As String
    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
        End Set
    End Property


    Private mCreateUserId As String
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Private mCreateDate As Date
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property

    Private mModifyUserId As String
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Private mModifyDate As Date
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Child follow-ups that the lock searches look through and the recursive capability checks
    ''' visit; InitObject replaces this with a fresh empty collection.
    ''' </summary>
    Private mFollowupActivities As FollowupActivities = New FollowupActivities
    Public Property FollowupActivities() As FollowupActivities
        Get
            Return mFollowupActivities
        End Get
        Set(ByVal Value As FollowupActivities)
            mFollowupActivities = Value
        End Set
    End Property

    Private mDescription As String
    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

#Region " Capability definitions "

    ''' <summary>
    ''' Follow-up type ids that block deletion when found anywhere below this occurrence; once Type
    ''' is set to a value from either enum, the list always ends with Appointment.
    ''' </summary>
    Protected mDeleteLockTypes() As Integer
    <Xml.Serialization.XmlIgnore()> Public ReadOnly Property DeleteLockTypes() As Integer()
        Get
            Return mDeleteLockTypes
        End Get
    End Property

    ''' <summary>
    ''' Follow-up type ids that block editing; only Sanction sets any, so for every other type this
    ''' stays Nothing and no edit lock applies.
    ''' </summary>
    Protected mEditLockTypes() As Integer
    <Xml.Serialization.XmlIgnore()> Public ReadOnly Property EditLockTypes() As Integer()
        Get
            Return mEditLockTypes
        End Get
    End Property

    Protected mSupportsAdd As Boolean
    <Xml.Serialization.XmlIgnore()> Public ReadOnly Property SupportsAdd() As Boolean
        Get
            Return mSupportsAdd
        End Get
    End Property

    Protected mSupportsDelete As Boolean
    ''' <summary>
    ''' Checks run in this order: the own flag; then, if CheckLockTypes, any descendant whose type
    ''' is in the delete lock list; then, if CheckRecursively, each direct child with lock types
    ''' off, which still recurses through that child's own children. For example, a Sanction with an
    ''' IMPLT_Transfer follow-up anywhere beneath it returns False.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public ReadOnly Property SupportsDelete(Optional ByVal CheckRecursively As Boolean = True, Optional ByVal CheckLockTypes As Boolean = True) As Boolean
        Get
            If Not mSupportsDelete Then
                Return False
            End If
            If CheckLockTypes Then
                If HasLockingType(mDeleteLockTypes) Then
                    Return False
                End If
            End If
            If CheckRecursively AndAlso mFollowupActivities IsNot Nothing Then
                For Each FA As FollowupActivity In mFollowupActivities
                    ' Children skip their own lock-type search here, while the search above has
                    ' already compared every descendant against this occurrence's list, not
                    ' theirs.
                    If Not FA.SupportsDelete(True, False) Then
                        Return False
                    End If
                Next
            End If
            Return True
        End Get
    End Property

    Protected mSupportsEdit As Boolean
    ''' <summary>
    ''' Follows the same order as SupportsDelete, using the edit flag and the edit lock list.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public ReadOnly Property SupportsEdit(Optional ByVal CheckRecursively As Boolean = True, Optional ByVal CheckLockTypes As Boolean = True) As Boolean
        Get
            If Not mSupportsEdit Then
                Return False
            End If
            If CheckLockTypes Then
                If HasLockingType(mEditLockTypes) Then
                    Return False
                End If
            End If
            If CheckRecursively AndAlso mFollowupActivities IsNot Nothing Then
                For Each FA As FollowupActivity In mFollowupActivities
                    ' Unlike SupportsDelete, each child is checked with both defaults True, so a
                    ' child's own edit lock list applies and its subtree is walked again.
                    If Not FA.SupportsEdit Then
                        Return False
                    End If
                Next
            End If
            Return True
        End Get
    End Property

    Protected mSupportsReassign As Boolean
    ''' <summary>
    ''' There is no lock-type step: only this occurrence's flag and, recursively, every child's
    ''' reassign flag decide the result.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public ReadOnly Property SupportsReassign(Optional ByVal CheckRecursively As Boolean = True) As Boolean
        Get
            If Not mSupportsReassign Then
                Return False
            End If
            If CheckRecursively AndAlso mFollowupActivities IsNot Nothing Then
                For Each FA As FollowupActivity In mFollowupActivities
                    If Not FA.SupportsReassign Then
                        Return False
                    End If
                Next
            End If
            Return True
        End Get
    End Property

    Protected mSupportsView As Boolean
    ''' <summary>
    ''' Not recursive; only this occurrence's own flag is returned.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public ReadOnly Property SupportsView() As Boolean
        Get
            Return mSupportsView
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds all five flags and both lock lists from mType, and is called only from the Type
    ''' setter.
    ''' </summary>
    Private Sub SetCapabilities()
        ' A type in neither enum turns every capability off and returns before the Appointment
        ' lock is appended, so both lock lists stay Nothing.
        If (Not System.Enum.IsDefined(GetType(EventsTypeEnum), mType)) AndAlso _
            (Not System.Enum.IsDefined(GetType(FollowupActivitiesTypeEnum), mType)) Then
            ' the type is invalid -this is a strong indicator that the object hasn't been properly configured. no op'ers permitted
            mSupportsAdd = False
            mSupportsDelete = False
            mSupportsEdit = False
            mSupportsReassign = False
            mSupportsView = False
            mDeleteLockTypes = Nothing
            mEditLockTypes = Nothing
            Exit Sub
        End If
        ' default capabilities unless explicitly changed below
        mSupportsAdd = True
        mSupportsDelete = True
        mSupportsEdit = False
        mSupportsReassign = False
        mSupportsView = True
        mDeleteLockTypes = Nothing
        mEditLockTypes = Nothing
        ' Cases compare the integer mType with members of both enums, so if an event type and a
        ' follow-up type share a number, the first matching case wins. Types not listed keep the
        ' defaults: add, delete and view on, edit and reassign off.
        Select Case mType
            Case FollowupActivitiesTypeEnum.IMPLT_CORRbyVendor
                mSupportsEdit = True
                mSupportsDelete = False
            Case FollowupActivitiesTypeEnum.IMPLT_CORR_PRIVATEbyVendor, EventsTypeEnum.Other_Application
                'can't edit or delete IMPLT_CORR_PRIVATEbyVendor
                mSupportsEdit = False
                mSupportsDelete = False
            Case FollowupActivitiesTypeEnum.IMPLT_ResponseReceivedfromVendor
                'can't edit or delete IMPLT_ResponseReceivedfromVendor
                mSupportsEdit = False
                mSupportsDelete = False
            Case FollowupActivitiesTypeEnum.IMPLT_ResponseBySystem
                mSupportsEdit = True
                mSupportsDelete = False
            Case EventsTypeEnum.Closure
                mSupportsDelete = False 'use transformation instead
            Case EventsTypeEnum.Warning_Letter
                mSupportsView = False
            Case EventsTypeEnum.Sanction
                mSupportsEdit = True 'allow btn click to call save, tfr date, to allow for change comp date 
                ' Sanction gets the only edit lock list, and because its delete lock list already
                ' exists, the Appointment step below appends to it instead of creating one.
                mDeleteLockTypes = New Integer() {FollowupActivitiesTypeEnum.IMPLT_Transfer}
                mEditLockTypes = New Integer() {FollowupActivitiesTypeEnum.IMPLT_Transfer}
            Case EventsTypeEnum.Jeopardy, FollowupActivitiesTypeEnum.Letter_Receipt
                mSupportsEdit = True
                mSupportsReassign = True
            Case FollowupActivitiesTypeEnum.IMPLT_OutgoingCorrespondence, FollowupActivitiesTypeEnum.Letter_Deficient_Response
                mSupportsEdit = True
            Case FollowupActivitiesTypeEnum.Appointment
                ' Appointment can be neither added nor deleted, though viewing stays allowed.
                mSupportsAdd = False
                mSupportsDelete = False
            Case EventsTypeEnum.FollowUp_Letter
                mSupportsReassign = True
            Case FollowupActivitiesTypeEnum.IMPLT_JeopardyDeterminationbyVendor, FollowupActivitiesTypeEnum.IMPLT_ContractTerminationbyVendor
                mSupportsView = False
            Case FollowupActivitiesTypeEnum.Letter
                mSupportsDelete = False
            Case FollowupActivitiesTypeEnum.Visit
                mSupportsDelete = False
            Case FollowupActivitiesTypeEnum.IMPLT_NonVisitActivity
                mSupportsDelete = False
            Case EventsTypeEnum.Affiliate_Change
                ' Affiliate_Change turns edit and view off and keeps deletion on explicitly.
                mSupportsEdit = False
                mSupportsView = False
                mSupportsDelete = True

        End Select


        ' automatic enforcement behaviors:

        ' always enforce that type  "appointment" to completed activity can't be deleted
        If mDeleteLockTypes Is Nothing Then
            ' Every other valid type gets Appointment as its sole delete lock, so any occurrence
            ' with an Appointment descendant fails SupportsDelete when lock types are checked.
            mDeleteLockTypes = New Integer() {FollowupActivitiesTypeEnum.Appointment}
        Else
            ' ReDim takes an upper bound, so passing the old length grows the array by one; for
            ' Sanction, {IMPLT_Transfer} becomes two slots and index 1 receives Appointment.
            ReDim Preserve mDeleteLockTypes(mDeleteLockTypes.Count())
            mDeleteLockTypes(mDeleteLockTypes.Count() - 1) = FollowupActivitiesTypeEnum.Appointment
        End If
    End Sub

#Region " Lock type enforcement "

    ''' <summary>
    ''' Returns False for a Nothing or empty list; otherwise it returns True as soon as one listed
    ''' id is found among the descendants.
    ''' </summary>
    Private Function HasLockingType(ByVal LockingTypeIds() As Integer) As Boolean
        If LockingTypeIds Is Nothing OrElse LockingTypeIds.Length = 0 Then
            Return False
        End If
        For Each LockingTypeId As Integer In LockingTypeIds
            If HasChildWithTypeId(LockingTypeId) Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Searches depth-first: each child is tested by its own Type and then through its own
    ''' children, stopping at the first match. Nothing or an empty collection gives False, and this
    ''' occurrence's own Type is never tested.
    ''' </summary>
    Private Function HasChildWithTypeId(ByVal TypeId As Integer) As Boolean
        If mFollowupActivities IsNot Nothing Then
            For Each FA As FollowupActivity In mFollowupActivities
                If FA.Type = TypeId OrElse FA.HasChildWithTypeId(TypeId) Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function

#End Region

#End Region

    ''' <summary>
    ''' Defaults to 0 through the field initializer; InitObject resets neither this field nor
    ''' ParentIsAnEvent.
    ''' </summary>
    Private mParentID As Integer = 0
    Public Property ParentID() As Integer
        Get
            Return mParentID
        End Get
        Set(ByVal Value As Integer)
            mParentID = Value
        End Set
    End Property


    Private mParentIsAnEvent As Boolean
    Public Property ParentIsAnEvent() As Boolean
        Get
            Return mParentIsAnEvent
        End Get
        Set(ByVal Value As Boolean)
            mParentIsAnEvent = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as EventSubTypeEnum but exposed as Integer; the setter converts without checking, so
    ''' values outside the enum are kept as given.
    ''' </summary>
    Private mSubType As EventSubTypeEnum

    Public Property SubType() As Integer
        Get
            Return mSubType
        End Get
        Set(value As Integer)
            mSubType = value
        End Set
    End Property

#Region "Object Constructors"

    ''' <summary>
    ''' initializes the object with default values
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Sets field values only; no FieldMappings are loaded in this InitObject.
        mOccurenceID = 0
        mVendorId = String.Empty
        mDescription = String.Empty
        ' Writing the field directly bypasses the Type setter, so SetCapabilities does not run and
        ' the flags set below stay False.
        mType = 0
        mStartDate = Date.MinValue
        mSanctionPoints = 0
        mActionDate = Date.MinValue
        mExpirationDate = Date.MinValue

        mUserId = String.Empty
        mUpdateRecordCode = String.Empty

        mCreateUserId = String.Empty
        mCreateDate = Date.MinValue
        mModifyUserId = String.Empty
        mModifyDate = Date.MinValue

        ' Replaces the collection created by the field initializer with a fresh empty one,
        ' dropping any children.
        mFollowupActivities = New FollowupActivities
        mSupportsAdd = False
        mSupportsDelete = False
        mSupportsEdit = False
        mSupportsReassign = False
        mSupportsView = False
        mSubType = EventSubTypeEnum.None
    End Sub

#End Region

    ''' <summary>
    ''' Returns a new, empty VendorEvent or FollowupActivity chosen by IsEvent, without copying any
    ''' field values; subclasses may override it.
    ''' </summary>
    Public Overridable Function GetNewObjectOfSameType() As Occurence
        If Me.IsEvent Then
            Return New VendorEvent
        Else
            Return New FollowupActivity
        End If
    End Function

    ''' <summary>
    ''' determines whether two occurrences are essentially the same
    ''' </summary>
    ''' <param name="E1">first occurrence</param>
    ''' <param name="E2">second occurrence</param>
    ''' <returns>boolean</returns>
    Public Shared Function IsSame(ByVal E1 As Occurence, ByVal E2 As Occurence) As Boolean
        ' Equality rests only on OccurenceID and the follow-up collections; dates, type,
        ' description and the other fields are not compared. A Nothing argument fails here with
        ' NullReferenceException.
        If E1.OccurenceID <> E2.OccurenceID Then
            Return False
        End If
        If Not FollowupActivities.IsSame(E1.FollowupActivities, E2.FollowupActivities) Then
            Return False
        End If
        Return True
    End Function

    Public Sub New()

    End Sub

End Class
