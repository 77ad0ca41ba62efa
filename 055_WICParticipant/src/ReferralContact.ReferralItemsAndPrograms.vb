' Defines referral business objects and their typed collections. Each item class stores plain
' properties in private fields, and most of them load field mappings and reset those fields in
' InitObject. Each collection casts the entries stored by BusinessObjectCollection back to its own
' item type. ReferralItems adds set operations against OtherProgramContacts, matched on program
' level and program id, and a de-duplication on the same pair. ReferralContactListItems can clone
' itself through an XML round trip with Translator. None of these methods change the collection
' they are called on; each builds a new collection and returns it.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports Wic.Participant.Mapping


''' <summary>
''' Collection read back as ReferralContactListItem entries. In this file it is the only collection
''' with a Default indexer or a Copy method, and the only one marked Serializable.
''' </summary>
<Serializable()> Public Class ReferralContactListItems
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Serializes this collection to an XML string with Translator.toXML, then fills a new, empty
    ''' ReferralContactListItems from that string with fromXML. The result is a separate collection
    ''' object built from the XML text. It is returned as Object, so callers must cast it back.
    ''' </summary>
    Public Overloads Function Copy() As Object
        Dim p As New DRALENIA.BPDS.DataAccess.Translator
        Dim NewReferralContactListItems As New ReferralContactListItems

        Try
            ' Passed to toXML and then read by fromXML, so the copy depends on toXML writing the
            ' XML text into this variable.
            Dim busObjXML As String = String.Empty
            p.toXML(Me, busObjXML)
            p.fromXML(busObjXML, NewReferralContactListItems)
        Catch ex As Exception
            Throw ex
        Finally
            ' Runs on both success and failure and drops the translator reference before the
            ' return.
            p = Nothing
        End Try
        Return NewReferralContactListItems
    End Function

    ''' <summary>
    ''' Default indexer, so coll(i) works without naming Item. The getter casts the stored entry,
    ''' and an entry of any other type throws InvalidCastException.
    ''' </summary>
    Default Public Overloads Property Item(ByVal index As Integer) As ReferralContactListItem
        Get
            Return CType(MyBase.Item(index), ReferralContactListItem)
        End Get
        Set(ByVal Value As ReferralContactListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class


''' <summary>
''' Storage-only holder of eleven values, with no derived properties; its mapping comes from
''' ReferralContactReportListItemMapping.
''' </summary>
Public Class ReferralContactReportListItem
    Inherits BusinessObject

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property ReferralDate() As DateTime
        Get
            Return mReferralDate
        End Get
        Set(ByVal Value As DateTime)
            mReferralDate = Value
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

    Public Property StateLocal() As String
        Get
            Return mStateLocal
        End Get
        Set(ByVal Value As String)
            mStateLocal = Value
        End Set
    End Property

    Public Property ProgramId() As Integer
        Get
            Return mProgramId
        End Get
        Set(ByVal Value As Integer)
            mProgramId = Value
        End Set
    End Property

    Public Property StateProgram() As String
        Get
            Return mStateProgram
        End Get
        Set(ByVal Value As String)
            mStateProgram = Value
        End Set
    End Property

    Public Property ClinicProgram() As String
        Get
            Return mClinicProgram
        End Get
        Set(ByVal Value As String)
            mClinicProgram = Value
        End Set
    End Property

    Public Property AgencyProgram() As String
        Get
            Return mAgencyProgram
        End Get
        Set(ByVal Value As String)
            mAgencyProgram = Value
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

    Private mStateWicId As String
    Private mReferralDate As DateTime
    Private mAgencyId As String
    Private mAgencyName As String
    Private mServiceSiteId As String
    Private mStateLocal As String
    Private mProgramId As Integer
    Private mStateProgram As String
    Private mClinicProgram As String
    Private mAgencyProgram As String
    Private mServiceSiteName As String

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' FieldMappings must be assigned before FieldValues.Load, which takes them as its argument.
    ''' Then every backing field is reset: strings to "", ReferralDate to DateTime.MinValue and
    ''' ProgramId to 0, since Nothing means the type default for value types.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = ReferralContactReportListItemMapping.GetMappings
        FieldValues.Load(FieldMappings)
        mStateWicId = ""
        mReferralDate = Nothing
        mAgencyId = ""
        mAgencyName = ""
        mServiceSiteId = ""
        mStateLocal = ""
        mProgramId = Nothing
        mStateProgram = ""
        mClinicProgram = ""
        mAgencyProgram = ""
        mServiceSiteName = ""
    End Sub

    ''' <summary>
    ''' Performs no checks, so any combination of property values is accepted.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class

''' <summary>
''' Typed collection without a Default indexer, so callers must write .Item(i). A non-matching entry
''' throws InvalidCastException on read.
''' </summary>
Public Class ReferralContactReportListItems
    Inherits BusinessObjectCollection


    Public Overloads Property Item(ByVal index As Integer) As ReferralContactReportListItem
        Get
            Return CType(MyBase.Item(index), ReferralContactReportListItem)
        End Get
        Set(ByVal Value As ReferralContactReportListItem)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class

''' <summary>
''' Same casting pattern as the other collections; reading an entry of another type throws
''' InvalidCastException.
''' </summary>
Public Class ReferralContacts
    Inherits BusinessObjectCollection


    Public Overloads Property Item(ByVal index As Integer) As ReferralContact
        Get
            Return CType(MyBase.Item(index), ReferralContact)
        End Get
        Set(ByVal Value As ReferralContact)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class

''' <summary>
''' Carries the program identity pair, ProgramLevel and ProgramId, that ReferralItems matches on,
''' alongside organization, location and contact values.
''' </summary>
Public Class ReferralItem
    Inherits BusinessObject
    Public Property Active() As Boolean
        Get
            Return mActive
        End Get
        Set(ByVal Value As Boolean)
            mActive = Value
        End Set
    End Property

    Public Property City() As String
        Get
            Return mCity
        End Get
        Set(ByVal Value As String)
            mCity = Value
        End Set
    End Property
    Public Property StateCode() As String
        Get
            Return mStateCode
        End Get
        Set(ByVal Value As String)
            mStateCode = Value
        End Set
    End Property
    Public Property ZipCode() As String
        Get
            Return mZipCode
        End Get
        Set(ByVal Value As String)
            mZipCode = Value
        End Set
    End Property
    Public Property Telephone1() As String
        Get
            Return mTelephone1
        End Get
        Set(ByVal Value As String)
            mTelephone1 = Value
        End Set
    End Property
    Public Property Telephone2() As String
        Get
            Return mTelephone2
        End Get
        Set(ByVal Value As String)
            mTelephone2 = Value
        End Set
    End Property
    Public Property EmailAddress() As String
        Get
            Return mEmailAddress
        End Get
        Set(ByVal Value As String)
            mEmailAddress = Value
        End Set
    End Property

    Public Property ProgramLevel() As String
        Get
            Return mProgramLevel
        End Get
        Set(ByVal Value As String)
            mProgramLevel = Value
        End Set
    End Property

    Public Property StateProgramId() As Integer
        Get
            Return mStateProgramId
        End Get
        Set(ByVal Value As Integer)
            mStateProgramId = Value
        End Set
    End Property
    Public Property AgencyProgramId() As Integer
        Get
            Return mAgencyProgramId
        End Get
        Set(ByVal Value As Integer)
            mAgencyProgramId = Value
        End Set
    End Property

    Public Property ClinicProgramId() As Integer
        Get
            Return mClinicProgramId
        End Get
        Set(ByVal Value As Integer)
            mClinicProgramId = Value
        End Set
    End Property
    Public Property OrganizationId() As Integer
        Get
            Return mOrganizationId
        End Get
        Set(ByVal Value As Integer)
            mOrganizationId = Value
        End Set
    End Property
    Public Property OrganizationName() As String
        Get
            Return mOrganizationName
        End Get
        Set(ByVal Value As String)
            mOrganizationName = Value
        End Set
    End Property
    Public Property OrganizationAddress1() As String
        Get
            Return mOrganizationAddress1
        End Get
        Set(ByVal Value As String)
            mOrganizationAddress1 = Value
        End Set
    End Property
    Public Property OrganizationAddress2() As String
        Get
            Return mOrganizationAddress2
        End Get
        Set(ByVal Value As String)
            mOrganizationAddress2 = Value
        End Set
    End Property

    Public Property ProgramName() As String
        Get
            Return mProgramName
        End Get
        Set(ByVal Value As String)
            mProgramName = Value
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

    ''' <summary>
    ''' Exposed as Integer but stored in the String field mProgramId. The setter turns the number
    ''' into its decimal text and the getter converts it back with CInt, so setting 42 stores "42"
    ''' and reads back as 42.
    ''' </summary>
    Public Property ProgramId() As Integer
        Get
            Return CInt(mProgramId)
        End Get
        Set(ByVal Value As Integer)
            mProgramId = Value
        End Set
    End Property
    Public Property ReferralDate() As DateTime
        Get
            Return mReferralDate
        End Get
        Set(ByVal Value As DateTime)
            mReferralDate = Value
        End Set
    End Property

    Private mProgramLevel As String
    Private mStateProgramId As Integer
    Private mAgencyProgramId As Integer
    Private mClinicProgramId As Integer
    Private mOrganizationId As Integer
    Private mOrganizationName As String
    Private mOrganizationAddress1 As String
    Private mOrganizationAddress2 As String
    Private mProgramName As String
    Private mAgencyId As String
    Private mServiceSiteId As String
    Private mProgramId As String
    Private mReferralDate As DateTime
    Private mAddress2 As String
    Private mCity As String
    Private mStateCode As String
    Private mZipCode As String
    Private mTelephone1 As String
    Private mTelephone2 As String
    Private mEmailAddress As String
    Private mActive As Boolean

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Mappings come from ReferralItemMapping and must be set before the load. String fields become
    ''' "", the four id fields become 0 and Active becomes False.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = ReferralItemMapping.GetMappings
        FieldValues.Load(FieldMappings)
        mProgramLevel = ""
        mStateProgramId = 0
        mAgencyProgramId = 0
        mClinicProgramId = 0
        mOrganizationId = 0
        mOrganizationName = ""
        mOrganizationAddress1 = ""
        mOrganizationAddress2 = ""
        mProgramName = ""
        mAgencyId = ""
        mServiceSiteId = ""
        mCity = ""
        mStateCode = ""
        mZipCode = ""
        mTelephone1 = ""
        mTelephone2 = ""
        mEmailAddress = ""
        mActive = False
    End Sub

    ''' <summary>
    ''' Performs no checks, so any field combination passes.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class

''' <summary>
''' Typed collection of ReferralItem with matching helpers. The match key is the pair (ProgramLevel,
''' ProgramId), compared against (Statelocal, ProgramId) on the contact side or against the same
''' pair within one collection.
''' </summary>
Public Class ReferralItems
    Inherits BusinessObjectCollection

    Public Overloads Property Item(ByVal index As Integer) As ReferralItem
        Get
            Return CType(MyBase.Item(index), ReferralItem)
        End Get
        Set(ByVal Value As ReferralItem)
            MyBase.Item(index) = Value
        End Set
    End Property


    ''' <summary>
    ''' Returns, in original order, the items of this collection that match none of the contacts.
    ''' Example: this collection holds ("A", 5) and ("B", 7), and the only contact has Statelocal
    ''' "A" and ProgramId 5. Only ("B", 7) is returned.
    ''' </summary>
    Public Function GetComplement(ByVal otherProgramContacts As OtherProgramContacts) As ReferralItems
        Dim i As Integer
        Dim j As Integer
        Dim IsInIntersection As Integer
        Dim ReferralItemsComplement As New ReferralItems

        For i = 0 To Me.Count - 1

            ' The inner loop does not stop at the first match; it only sets the flag to 1. Because
            ' `And` is used rather than AndAlso, both comparisons are evaluated every time.
            For j = 0 To otherProgramContacts.Count - 1
                If Me.Item(i).ProgramLevel = otherProgramContacts.Item(j).Statelocal _
                    And Me.Item(i).ProgramId = otherProgramContacts.Item(j).ProgramId _
                    Then
                    IsInIntersection = 1
                End If
            Next

            ' If otherProgramContacts is empty, the inner loop never runs and the flag stays 0, so
            ' every item of this collection is returned.
            If IsInIntersection <> 1 Then
                ReferralItemsComplement.Add(Me.Item(i))
            End If
            ' Nothing resets the Integer flag to 0 before the next item. Without this reset, one
            ' match would mark every later item as matched as well.
            IsInIntersection = Nothing
        Next
        Return ReferralItemsComplement

    End Function

    ''' <summary>
    ''' Uses exactly the same match test as GetComplement but keeps the matched items instead. For
    ''' the same inputs, each item of this collection appears in exactly one of the two results, in
    ''' original order.
    ''' </summary>
    Public Function GetIntersection(ByVal otherProgramContacts As OtherProgramContacts) As ReferralItems
        Dim i As Integer
        Dim j As Integer
        Dim IsInIntersection As Integer
        Dim ReferralItemsIntersect As New ReferralItems

        For i = 0 To Me.Count - 1

            For j = 0 To otherProgramContacts.Count - 1
                If Me.Item(i).ProgramLevel = otherProgramContacts.Item(j).Statelocal _
                   And Me.Item(i).ProgramId = otherProgramContacts.Item(j).ProgramId _
                   Then
                    IsInIntersection = 1
                End If
            Next

            ' An item matching several contacts is still added only once, because the add happens
            ' after the inner loop finishes. Duplicate items in this collection are each kept.
            If IsInIntersection = 1 Then
                ReferralItemsIntersect.Add(Me.Item(i))
            End If
            ' Resets the flag so one item's match does not carry over to the next item.
            IsInIntersection = Nothing
        Next
        Return ReferralItemsIntersect

    End Function

    ''' <summary>
    ''' Works only on the referralitems argument and never reads this collection. It removes repeats
    ''' of the same ProgramId and ProgramLevel pair, keeping the first occurrence of each. An empty
    ''' argument returns an empty collection, and passing Nothing makes For Each throw
    ''' NullReferenceException.
    ''' </summary>
    Public Function GetOtherReferrals(ByVal referralitems As ReferralItems) As ReferralItems

        Dim lReferralItem As ReferralItem
        Dim otherReferralItems As New ReferralItems
        ' Used only as a set of keys already seen; the value duplicates the key and is never read.
        ' Its sort order does not affect the output, which follows input order.
        Dim lItemAlreadyAdded As New SortedDictionary(Of String, String)
        ' The key is the ProgramId text, a comma, then ProgramLevel. The comma keeps neighbouring
        ' values apart: id 1 with level "2A" gives "1,2A", while id 12 with level "A" gives
        ' "12,A".
        Dim lItemID As String

        ' Loop through each object in the collection 
        For Each lReferralItem In referralitems

            ' Create the item ID
            lItemID = lReferralItem.ProgramId & "," & lReferralItem.ProgramLevel

            ' Add the item into the list
            If Not lItemAlreadyAdded.ContainsKey(lItemID) Then
                ' The first item with a given key wins. For inputs (12, "A"), (12, "A"), (12, "B")
                ' the keys are "12,A", "12,A" and "12,B", so two items are returned.
                otherReferralItems.Add(lReferralItem)
                lItemAlreadyAdded.Add(lItemID, lItemID)
            End If

        Next

        ' Get rid of the dictionary
        lItemAlreadyAdded = Nothing
        ' Items are returned in the order they were first seen in the argument.
        Return otherReferralItems

    End Function

End Class

''' <summary>
''' Its fields are Protected, so derived classes can write them directly. Unlike the other item
''' classes in this file, its InitObject assigns no FieldMappings.
''' </summary>
Public Class ReferralProgram
    Inherits BusinessObject

    Protected mProgramId As Integer
    Protected mProgramName As String
    Protected mCreateUserId As String
    Protected mCreateDate As DateTime
    Protected mModifyUserId As String
    Protected mModifyDate As DateTime

    Public Property ProgramId() As Integer
        Get
            Return mProgramId
        End Get
        Set(ByVal Value As Integer)
            mProgramId = Value
        End Set
    End Property

    Public Property ProgramName() As String
        Get
            Return mProgramName
        End Get
        Set(ByVal Value As String)
            mProgramName = Value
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

    ''' <summary>
    ''' Resets the strings to "", ProgramId to 0 and both dates to DateTime.MinValue, with no
    ''' mapping load.
    ''' </summary>
    Protected Overrides Sub InitObject()
        mModifyUserId = ""
        mModifyDate = Nothing
        mProgramId = Nothing
        mProgramName = ""
        mCreateUserId = ""
        mCreateDate = Nothing
    End Sub

    Public Overrides Sub Verify()

    End Sub


    ''' <summary>
    ''' The body is empty; VB still calls the parameterless base constructor implicitly.
    ''' </summary>
    Public Sub New()

    End Sub


End Class

''' <summary>
''' Typed collection of ReferralProgram; reading an entry of another type throws
''' InvalidCastException.
''' </summary>
Public Class ReferralPrograms
    Inherits BusinessObjectCollection

    Public Overloads Property Item(ByVal index As Integer) As ReferralProgram
        Get
            Return CType(MyBase.Item(index), ReferralProgram)
        End Get
        Set(ByVal Value As ReferralProgram)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class

''' <summary>
''' Storage-only item with seven values, mapped through ReferringAgencyListItemMapping.
''' </summary>
Public Class ReferringAgencyListItem
    Inherits BusinessObject

    Private mAgencyId As String
    Private mAgencyName As String
    Private mClinicId As String
    Private mClinicName As String
    Private mHowHeardAboutWic As String
    Private mApplicationDate As DateTime
    Private mQuantity As Integer

#Region " Construction "
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Mappings are set before FieldValues.Load. The strings become "", ApplicationDate becomes
    ''' DateTime.MinValue and Quantity becomes 0.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = ReferringAgencyListItemMapping.GetMappings
        FieldValues.Load(FieldMappings)
        mAgencyId = ""
        mAgencyName = ""
        mClinicId = ""
        mClinicName = ""
        mHowHeardAboutWic = ""
        mApplicationDate = Nothing
        mQuantity = Nothing
    End Sub

    ''' <summary>
    ''' Performs no checks, so any values pass.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub
#End Region

#Region " Properties "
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
    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal Value As String)
            mClinicId = Value
        End Set
    End Property
    Public Property ClinicName() As String
        Get
            Return mClinicName
        End Get
        Set(ByVal Value As String)
            mClinicName = Value
        End Set
    End Property
    Public Property HowHeardAboutWic() As String
        Get
            Return mHowHeardAboutWic
        End Get
        Set(ByVal Value As String)
            mHowHeardAboutWic = Value
        End Set
    End Property
    Public Property ApplicationDate() As DateTime
        Get
            Return mApplicationDate
        End Get
        Set(ByVal Value As DateTime)
            mApplicationDate = Value
        End Set
    End Property
    Public Property Quantity() As Integer
        Get
            Return mQuantity
        End Get
        Set(ByVal Value As Integer)
            mQuantity = Value
        End Set
    End Property
#End Region
End Class

''' <summary>
''' Typed collection of ReferringAgencyListItem; reading an entry of another type throws
''' InvalidCastException.
''' </summary>
Public Class ReferringAgencyListItems
    Inherits BusinessObjectCollection

#Region " Public Methods "
    Public Overloads Property Item(ByVal index As Integer) As ReferringAgencyListItem
        Get
            Return CType(MyBase.Item(index), ReferringAgencyListItem)
        End Get
        Set(ByVal Value As ReferringAgencyListItem)
            MyBase.Item(index) = Value
        End Set
    End Property
#End Region

End Class
