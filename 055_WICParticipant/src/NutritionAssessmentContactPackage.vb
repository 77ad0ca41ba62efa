' Holds one nutrition assessment contact while it is being interviewed: the contact, the items
' recording which answer was chosen for each agency question, the risk factors tied to those
' items, and comment and short-answer text rows shared by exact text. Sort orders the agencies of
' the attached interview package and builds QuestionMap, the flat ordered list of agency and
' question pairs. Path is a stack of the pairs visited so far, and its top gives the current
' Agency and Question. MoveNext, MovePrevious and SaveItemList work on that top entry, so Package
' must be set and Sort called before navigating or saving. New records of the five counted types
' get negative IDs from per-type counters, and CompactData prunes items, risk factors and text
' rows that no longer fit the visited route.
Option Strict On
Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.LocalCache
<Serializable()> Public Class NutritionAssessmentContactPackage
  Implements IInterviewAgencyPackage

  Private mComments As InterviewComments
  Private mContacts As NutritionAssessmentContacts
  Private mContactItems As NutritionAssessmentContactItems
  ''' <summary>
  ''' Items taken out by CompactData wait here so that a later CompactData can put them back for a
  ''' revisited question. The field is not serialized, so a deserialized or copied package starts
  ''' with none.
  ''' </summary>
  <NonSerialized()> Private mRemovedItems As NutritionAssessmentContactItems
  ''' <summary>
  ''' Last ID handed out per type, keyed by Type.Name. The field is not serialized, so after
  ''' deserialization the dictionary is empty and GetNextValue throws until the Counters setter
  ''' supplies the keys.
  ''' </summary>
  <NonSerialized()> Private mCounters As Dictionary(Of String, Integer)
  <NonSerialized()> Private mInterview As InterviewAgencyPackage
  ''' <summary>
  ''' Stack of visited pairs. Its entries are pairs stored in QuestionMap; MoveFirst and MoveNext
  ''' add them and MovePrevious pops them.
  ''' </summary>
  <NonSerialized()> Private mPath As List(Of KeyValuePair(Of InterviewAgency, InterviewQuestion))
  ''' <summary>
  ''' Every agency and question pair in interview order, rebuilt by Sort. QuestionIndex and
  ''' CanMoveNext's last-entry test refer to this order.
  ''' </summary>
  <NonSerialized()> Private mQuestionMap As List(Of KeyValuePair(Of InterviewAgency, InterviewQuestion))
  Private mRiskFactors As NutritionAssessmentContactItemRiskFactors
  Private mShortAnswers As InterviewShortAnswers

  ''' <summary>
  ''' Seeds each counted type at 0, so the first ID that GetNextValue hands out for each type is -1.
  ''' </summary>
  Sub New()
    Counters.Add(GetType(NutritionAssessmentContact).Name, 0)
    Counters.Add(GetType(NutritionAssessmentContactItem).Name, 0)
    Counters.Add(GetType(NutritionAssessmentContactItemRiskFactor).Name, 0)
    Counters.Add(GetType(InterviewComment).Name, 0)
    Counters.Add(GetType(InterviewShortAnswer).Name, 0)
  End Sub

  <ComponentModel.Browsable(False), _
   ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), _
   ComponentModel.Bindable(False)> _
  Public ReadOnly Property Agency() As InterviewAgency
    Get
      ' The current agency is the key of the top Path entry, and Nothing before the first
      ' MoveNext.
      If Path.Count > 0 Then
        Return Path(Path.Count - 1).Key
      End If
      Return Nothing
    End Get
  End Property

  <ComponentModel.Browsable(False), ComponentModel.Bindable(False), _
   ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public Property Comments() As InterviewComments
    Get
      If mComments Is Nothing Then mComments = New InterviewComments
      Return mComments
    End Get
    Set(ByVal value As InterviewComments)
      mComments = value
    End Set
  End Property


  <ComponentModel.Browsable(False), ComponentModel.Bindable(False), _
   ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public Property Contact() As NutritionAssessmentContact
    Get
      ' Only the first contact counts, and Nothing is returned while the list is empty.
      If mContacts IsNot Nothing AndAlso mContacts.Count > 0 Then Return mContacts(0)
      Return Nothing
    End Get
    Set(ByVal value As NutritionAssessmentContact)
      ' Assignment only takes effect while Contacts is empty, so a second assignment is ignored
      ' rather than replacing the first contact.
      If Contacts.Count = 0 Then Contacts.Add(value)
    End Set
  End Property

  <ComponentModel.Browsable(False), ComponentModel.Bindable(False), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public Property ContactDate() As Date
    Get
      ' An unset date (Date's default value) is replaced with today and stored back on the
      ' contact. Both accessors dereference Contact, so a contact must have been assigned first.
      If Contact.ContactDate = Nothing Then Contact.ContactDate = Date.Today
      Return Contact.ContactDate
    End Get
    Set(ByVal value As Date)
      ' Strips the time of day, so 14:30 on a given day is stored as midnight of that day.
      Contact.ContactDate = value.Subtract(value.TimeOfDay)
    End Set
  End Property

  Public Property Contacts() As NutritionAssessmentContacts
    Get
      If mContacts Is Nothing Then mContacts = New NutritionAssessmentContacts
      Return mContacts
    End Get
    Set(ByVal value As NutritionAssessmentContacts)
      mContacts = value
    End Set
  End Property


  Public Property ContactItems() As NutritionAssessmentContactItems
    Get
      If mContactItems Is Nothing Then mContactItems = New NutritionAssessmentContactItems
      Return mContactItems
    End Get
    Set(ByVal value As NutritionAssessmentContactItems)
      mContactItems = value
    End Set
  End Property

  <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), ComponentModel.Browsable(False), ComponentModel.Bindable(False)> _
  Private ReadOnly Property RemovedItems() As NutritionAssessmentContactItems
    Get
      If mRemovedItems Is Nothing Then mRemovedItems = New NutritionAssessmentContactItems
      Return mRemovedItems
    End Get
  End Property

  <ComponentModel.Browsable(False), ComponentModel.Bindable(False), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public Property Counters() As Dictionary(Of String, Integer)
    Get
      If mCounters Is Nothing Then mCounters = New Dictionary(Of String, Integer)
      Return mCounters
    End Get
    Set(ByVal value As System.Collections.Generic.Dictionary(Of String, Integer))
      ' Merges rather than replaces: keys not yet present are added, and an existing counter is
      ' only lowered, never raised. With a current value of -3, an incoming -5 becomes the new
      ' value, while an incoming -1 or 2 is ignored. Nothing or an empty dictionary changes
      ' nothing. Because the seeded counters count downward, keeping the lower value avoids
      ' reissuing an ID that the other dictionary already handed out.
      If value IsNot Nothing AndAlso value.Count > 0 Then
        Dim key As String
        If mCounters Is Nothing Then mCounters = New Dictionary(Of String, Integer)
        For Each key In value.Keys
          If mCounters.ContainsKey(key) Then
            If value(key) < mCounters(key) Then mCounters(key) = value(key)
          Else
            mCounters.Add(key, value(key))
          End If
        Next key
      End If
    End Set
  End Property

  ''' <summary>
  ''' Not serialized; it must be set after creation or deserialization before Sort, GetAnswerData,
  ''' MoveNext or SaveItemList use it.
  ''' </summary>
  <ComponentModel.Browsable(False), ComponentModel.Bindable(False), _
   ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public Property Package() As InterviewAgencyPackage Implements IInterviewAgencyPackage.Package
    Get
      Return mInterview
    End Get
    Set(ByVal value As InterviewAgencyPackage)
      mInterview = value
    End Set
  End Property

  ''' <summary>
  ''' Created on demand and not serialized, so a deserialized package has no current question until
  ''' MoveNext is called.
  ''' </summary>
  Private ReadOnly Property Path() As List(Of KeyValuePair(Of InterviewAgency, InterviewQuestion))
    Get
      If mPath Is Nothing Then mPath = New List(Of KeyValuePair(Of InterviewAgency, InterviewQuestion))
      Return mPath
    End Get
  End Property

  <ComponentModel.Browsable(False), ComponentModel.Bindable(False), _
   ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public ReadOnly Property Question() As InterviewQuestion
    Get
      If Path.Count > 0 Then
        Return Path(Path.Count - 1).Value
      End If
      Return Nothing
    End Get
  End Property

  <ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden), ComponentModel.Browsable(False), ComponentModel.Bindable(False)> _
  Private ReadOnly Property QuestionMap() As List(Of KeyValuePair(Of InterviewAgency, InterviewQuestion))
    Get
      If mQuestionMap Is Nothing Then mQuestionMap = New List(Of KeyValuePair(Of InterviewAgency, InterviewQuestion))
      Return mQuestionMap
    End Get
  End Property

  Public Property RiskFactors() As NutritionAssessmentContactItemRiskFactors
    Get
      If mRiskFactors Is Nothing Then mRiskFactors = New NutritionAssessmentContactItemRiskFactors
      Return mRiskFactors
    End Get
    Set(ByVal value As NutritionAssessmentContactItemRiskFactors)
      mRiskFactors = value
    End Set
  End Property

  Public Property ShortAnswers() As InterviewShortAnswers
    Get
      If mShortAnswers Is Nothing Then mShortAnswers = New InterviewShortAnswers
      Return mShortAnswers
    End Get
    Set(ByVal value As InterviewShortAnswers)
      mShortAnswers = value
    End Set
  End Property

  Public Function AddComment(ByVal Text As String) As Integer
    Return AddString(Me.Comments, GetType(InterviewComment), Text)
  End Function

  Public Function AddShortAnswer(ByVal Text As String) As Integer
    Return AddString(Me.ShortAnswers, GetType(InterviewShortAnswer), Text)
  End Function

  ''' <summary>
  ''' Returns the ID of the row whose Description equals the text with trailing whitespace trimmed,
  ''' adding a new row when none matches. It returns 0 when the text is Nothing, empty or only
  ''' whitespace. Matching is exact and case-sensitive, so the same comment entered twice shares one
  ''' row. ItemType must be a StringTableRow type with a parameterless constructor, and its Name
  ''' must be a counter key, or GetNextValue throws.
  ''' </summary>
  Private Function AddString(ByVal colBO As BusinessObjectCollection, ByVal ItemType As Type, ByVal Description As String) As Integer
    Dim item As StringTableRow

    ' Concatenating with an empty string turns Nothing into an empty string, so TrimEnd cannot
    ' fail.
    Description = String.Empty & Description
    Description = Description.TrimEnd()
    If Not String.IsNullOrEmpty(Description) Then
      item = Nothing
      For intIndex As Integer = 0 To colBO.Count - 1
        item = CType(colBO(intIndex), StringTableRow)
        If item.Description = Description Then Return item.ID
      Next intIndex
      item = CType(Activator.CreateInstance(ItemType), StringTableRow)
      ' The ID comes from the counter for this type, so the first new comment gets -1 and the next
      ' gets -2.
      item.ID = GetNextValue(ItemType.Name)
      item.Description = Description
      ' The create and modify stamps start equal.
      item.CreateDate = Date.Now()
      item.CreateUserID = Common.Utilities.GetModifyUserID
      item.ModifyDate = item.CreateDate
      item.ModifyUserID = item.CreateUserID
      colBO.Add(item)
      Return item.ID
    End If
    Return 0
  End Function

  Public Function GetComment(ByVal InterviewCommentID As Integer) As String
    Dim item As InterviewComment

    ' 0 is the no-text ID that AddString returns for blank input, so it short-circuits to an empty
    ' string. An ID that matches no row also yields an empty string.
    If InterviewCommentID <> 0 AndAlso Me.Comments IsNot Nothing AndAlso Me.Comments.Count > 0 Then
      For intIndex As Integer = 0 To Me.Comments.Count - 1
        item = Me.Comments(intIndex)
        If item IsNot Nothing AndAlso item.ID = InterviewCommentID Then Return item.Description
      Next intIndex
    End If
    Return String.Empty
  End Function

  ''' <summary>
  ''' Counters move away from zero: a positive counter goes up by one, while zero or a negative one
  ''' goes down, so a counter seeded at 0 returns -1, then -2. The new value is returned. A key that
  ''' is not in Counters throws ArgumentOutOfRangeException.
  ''' </summary>
  Public Function GetNextValue(ByVal Key As String) As Integer
    If Counters.ContainsKey(Key) Then
      If Counters(Key) > 0 Then
        Counters(Key) = Counters(Key) + 1
      Else
        Counters(Key) = Counters(Key) - 1
      End If
      Return Counters(Key)
    Else
      Throw New ArgumentOutOfRangeException
    End If
  End Function

  Public Function GetShortAnswer(ByVal InterviewShortAnswerID As Integer) As String
    Dim item As InterviewShortAnswer

    ' Same lookup as GetComment, over ShortAnswers.
    If InterviewShortAnswerID <> 0 AndAlso Me.ShortAnswers IsNot Nothing AndAlso Me.ShortAnswers.Count > 0 Then
      For intIndex As Integer = 0 To Me.ShortAnswers.Count - 1
        item = Me.ShortAnswers(intIndex)
        If item IsNot Nothing AndAlso item.ID = InterviewShortAnswerID Then Return item.Description
      Next intIndex
    End If
    Return String.Empty
  End Function

  ''' <summary>
  ''' Rebuilds the saved state of one question for display. For each answer the package offers, in
  ''' order, it looks for a contact item recording that answer. The first matching item per answer
  ''' puts that answer's position into Indices and contributes its risk factors without repeats. The
  ''' first nonzero comment and short-answer IDs found supply the texts. Indices therefore mean the
  ''' same as SaveItemList's SelectedIndices. Package must be set.
  ''' </summary>
  Public Function GetAnswerData(ByVal InterviewAgencyID As Integer, ByVal InterviewQuestionID As Integer) As AnswerData
    Dim CommentID As Integer = 0
    Dim ShortAnswerID As Integer = 0
    Dim intAnswerIndex As Integer = -1
    Dim lstShortAnswerIndices As New List(Of Integer)
    Dim riskfactors As New NutritionAssessmentContactItemRiskFactors

    Dim answers As InterviewAnswers = Package.GetAnswers(InterviewAgencyID, 0, InterviewQuestionID, 0)
    If answers IsNot Nothing AndAlso answers.Count > 0 Then
      Dim items As NutritionAssessmentContactItems = GetContactItems(InterviewAgencyID, InterviewQuestionID)
      If items IsNot Nothing AndAlso items.Count > 0 Then
        For intAnswerIndex = 0 To answers.Count - 1
          Dim answer As InterviewAnswer = answers(intAnswerIndex)
          If answer IsNot Nothing Then
            Dim intItemIndex As Integer
            For intItemIndex = 0 To items.Count - 1
              Dim item As NutritionAssessmentContactItem = items(intItemIndex)
              ' The Contains check stops a second item with the same answer ID from adding the
              ' index twice or contributing its comment and risk factors.
              If item IsNot Nothing AndAlso item.InterviewAnswerID = answer.InterviewAnswerID AndAlso Not lstShortAnswerIndices.Contains(intAnswerIndex) Then
                If CommentID = 0 AndAlso item.InterviewCommentID <> 0 Then CommentID = item.InterviewCommentID
                If ShortAnswerID = 0 AndAlso item.InterviewShortAnswerID <> 0 Then ShortAnswerID = item.InterviewShortAnswerID
                lstShortAnswerIndices.Add(intAnswerIndex)
                Dim factors As NutritionAssessmentContactItemRiskFactors = GetContactItemRiskFactors(item.NutritionAssessmentContactItemID)
                If factors IsNot Nothing AndAlso factors.Count > 0 Then
                  Dim intFactorIndex As Integer
                  For intFactorIndex = 0 To factors.Count - 1
                    Dim riskfactor As NutritionAssessmentContactItemRiskFactor = factors(intFactorIndex)
                    If riskfactor IsNot Nothing AndAlso Not riskfactors.Contains(riskfactor) Then riskfactors.Add(riskfactor)
                  Next intFactorIndex
                End If
              End If
            Next intItemIndex
          End If
        Next intAnswerIndex
      End If
    End If
    ' With no answers or no items, the result has empty texts, an empty Indices list and no risk
    ' factors.
    Dim oResults As New AnswerData
    oResults.CommentText = GetComment(CommentID)
    oResults.ShortAnswerText = GetShortAnswer(ShortAnswerID)
    oResults.Indices = lstShortAnswerIndices
    oResults.RiskFactors = riskfactors
    Return oResults
  End Function

  ''' <summary>
  ''' Brings the stored data in line with the route the interview took. The pairs kept are those on
  ''' Path plus those in QuestionMap that already have a contact item. Items for other pairs move to
  ''' RemovedItems and their risk factors are dropped, as are unreferenced comments and short
  ''' answers. Every kept pair left without an item gets one with InterviewAnswerID 0. Call it after
  ''' Sort, because kept pairs are taken from QuestionMap.
  ''' </summary>
  Public Sub CompactData()
    Dim lstPath As New List(Of KeyValuePair(Of InterviewAgency, InterviewQuestion))
    Dim lstQuestionMap As New List(Of KeyValuePair(Of InterviewAgency, InterviewQuestion))
    ' Here lstQuestionMap holds only the distinct visited pairs, and it serves as a membership
    ' test below.
    If Path IsNot Nothing AndAlso Path.Count > 0 Then
      For intIndex As Integer = 0 To Path.Count - 1
        Dim item As KeyValuePair(Of InterviewAgency, InterviewQuestion) = Path(intIndex)
        If Not lstQuestionMap.Contains(item) Then lstQuestionMap.Add(item)
      Next intIndex
    End If
    ' lstPath is built in QuestionMap order: visited pairs always, unvisited ones only when some
    ' contact item already answers them. If QuestionMap is empty, lstPath stays empty and every
    ' contact item is removed below.
    If QuestionMap IsNot Nothing AndAlso QuestionMap.Count > 0 Then
      For intIndex As Integer = 0 To QuestionMap.Count - 1
        Dim item As KeyValuePair(Of InterviewAgency, InterviewQuestion) = QuestionMap(intIndex)
        If Not lstQuestionMap.Contains(item) Then
          If ContactItems IsNot Nothing AndAlso ContactItems.Count > 0 Then
            For intContactItemIndex As Integer = 0 To ContactItems.Count - 1
              Dim contactItem As NutritionAssessmentContactItem = ContactItems(intContactItemIndex)
              If contactItem IsNot Nothing AndAlso _
                 contactItem.InterviewAgencyID = item.Key.InterviewAgencyID AndAlso _
                 contactItem.InterviewQuestionID = item.Value.InterviewQuestionID Then
                ' A pair already in lstPath is not added again; either way the item scan stops at
                ' the first match.
                If lstPath.Contains(item) Then Exit For
                lstPath.Add(item)
                Exit For
              End If
            Next intContactItemIndex
          End If
        ElseIf Not lstPath.Contains(item) Then
          lstPath.Add(item)
        End If
      Next intIndex
    End If

    Dim lstDeletedContactItemIDs As New List(Of Integer)
    If ContactItems IsNot Nothing AndAlso ContactItems.Count > 0 Then
      ' Walks backwards so RemoveAt does not shift entries still to be read. A Nothing entry is
      ' left in place.
      For intContactItemIndex As Integer = ContactItems.Count - 1 To 0 Step -1
        Dim contactItem As NutritionAssessmentContactItem = ContactItems(intContactItemIndex)
        Dim blnRemoved As Boolean = True
        If contactItem IsNot Nothing Then
          For intPathIndex As Integer = 0 To lstPath.Count - 1
            Dim item As KeyValuePair(Of InterviewAgency, InterviewQuestion) = lstPath(intPathIndex)
            If item.Key.InterviewAgencyID = contactItem.InterviewAgencyID AndAlso _
               item.Value.InterviewQuestionID = contactItem.InterviewQuestionID Then
              blnRemoved = False
              Exit For
            End If
          Next intPathIndex
          If blnRemoved Then
            ContactItems.RemoveAt(intContactItemIndex)
            RemovedItems.Add(contactItem)
            ' The IDs are collected so that the risk factors of removed items can be found in the
            ' next step.
            If Not lstDeletedContactItemIDs.Contains(contactItem.NutritionAssessmentContactItemID) Then lstDeletedContactItemIDs.Add(contactItem.NutritionAssessmentContactItemID)
          End If
        End If
      Next intContactItemIndex
    End If

    ' Risk factors whose item was removed are dropped, and so are any with item ID 0, which belong
    ' to no item.
    If RiskFactors IsNot Nothing AndAlso RiskFactors.Count > 0 Then
      For intRiskFactorIndex As Integer = RiskFactors.Count - 1 To 0 Step -1
        Dim item As NutritionAssessmentContactItemRiskFactor = RiskFactors(intRiskFactorIndex)
        If item IsNot Nothing Then
          If lstDeletedContactItemIDs.Contains(item.NutritionAssessmentContactItemID) OrElse _
             item.NutritionAssessmentContactItemID = 0 Then
            RiskFactors.RemoveAt(intRiskFactorIndex)
          End If
        End If
      Next intRiskFactorIndex
    End If

    ' Comments and short answers are pruned only when at least one contact item remains; with none
    ' left, both lists are kept unchanged. A row survives if any remaining item refers to its ID.
    If ContactItems IsNot Nothing AndAlso ContactItems.Count > 0 Then
      Dim lstComments As New List(Of Integer)
      Dim lstShortAnswers As New List(Of Integer)
      For intIndex As Integer = 0 To ContactItems.Count - 1
        Dim item As NutritionAssessmentContactItem = ContactItems(intIndex)
        If item IsNot Nothing Then
          If item.InterviewCommentID <> 0 AndAlso Not lstComments.Contains(item.InterviewCommentID) Then lstComments.Add(item.InterviewCommentID)
          If item.InterviewShortAnswerID <> 0 AndAlso Not lstShortAnswers.Contains(item.InterviewShortAnswerID) Then lstShortAnswers.Add(item.InterviewShortAnswerID)
        End If
      Next intIndex
      If Comments IsNot Nothing AndAlso Comments.Count > 0 Then
        For intIndex As Integer = Comments.Count - 1 To 0 Step -1
          Dim item As InterviewComment = Comments(intIndex)
          If item IsNot Nothing Then
            If Not lstComments.Contains(item.ID) Then Comments.RemoveAt(intIndex)
          End If
        Next intIndex
      End If
      If ShortAnswers IsNot Nothing AndAlso ShortAnswers.Count > 0 Then
        For intIndex As Integer = ShortAnswers.Count - 1 To 0 Step -1
          Dim item As InterviewShortAnswer = ShortAnswers(intIndex)
          If item IsNot Nothing Then
            If Not lstShortAnswers.Contains(item.ID) Then ShortAnswers.RemoveAt(intIndex)
          End If
        Next intIndex
      End If
    End If

    ' Gives every kept pair at least one item, so a visited question with no recorded answer still
    ' has an item with InterviewAnswerID 0.
    Dim lstItemMap As New List(Of KeyValuePair(Of InterviewAgency, InterviewQuestion))
    If lstPath IsNot Nothing AndAlso lstPath.Count > 0 Then
      For intIndex As Integer = 0 To lstPath.Count - 1
        Dim objAgency As InterviewAgency = lstPath(intIndex).Key
        Dim objQuestion As InterviewQuestion = lstPath(intIndex).Value
        Dim blnFound As Boolean = False
        If ContactItems IsNot Nothing AndAlso ContactItems.Count > 0 Then
          For intContactItemIndex As Integer = 0 To ContactItems.Count - 1
            Dim contactItem As NutritionAssessmentContactItem = ContactItems(intContactItemIndex)
            If contactItem IsNot Nothing AndAlso _
               (contactItem.InterviewAgencyID = objAgency.InterviewAgencyID AndAlso contactItem.InterviewQuestionID = objQuestion.InterviewQuestionID) Then
              blnFound = True
              Exit For
            End If
          Next intContactItemIndex
        End If
        If Not blnFound Then
          ' RemovedItems persists between calls. A pair dropped by an earlier compaction and
          ' visited again can therefore get its old answerless item back, keeping its ID, instead
          ' of a new one. Every matching removed item is restored, not just the first, and each
          ' has its comment and short-answer links cleared.
          Dim blnRestoreItem As Boolean = True
          If RemovedItems IsNot Nothing AndAlso RemovedItems.Count > 0 Then
            For intIndex2 As Integer = RemovedItems.Count - 1 To 0 Step -1
              Dim item As NutritionAssessmentContactItem = RemovedItems(intIndex2)
              If item IsNot Nothing AndAlso _
                 item.InterviewAgencyID = objAgency.InterviewAgencyID AndAlso _
                 item.InterviewQuestionID = objQuestion.InterviewQuestionID AndAlso _
                 item.InterviewAnswerID = 0 Then
                RemovedItems.RemoveAt(intIndex2)
                item.InterviewShortAnswerID = 0
                item.InterviewCommentID = 0
                ContactItems.Add(item)
                blnRestoreItem = False
              End If
            Next intIndex2
          End If
          If blnRestoreItem Then
            ' With nothing to restore, a new placeholder gets the next item ID from the counter.
            ' Contact must be set here.
            Dim item As New NutritionAssessmentContactItem
            item.NutritionAssessmentContactID = Contact.NutritionAssessmentContactID
            item.NutritionAssessmentContactItemID = GetNextValue(GetType(NutritionAssessmentContactItem).Name)
            item.InterviewAgencyID = objAgency.InterviewAgencyID
            item.InterviewID = objAgency.InterviewID
            item.InterviewQuestionID = objQuestion.InterviewQuestionID
            item.InterviewAnswerID = 0
            item.InterviewCommentID = 0
            item.InterviewCommentID = 0
            ContactItems.Add(item)
          End If
        End If
      Next intIndex
    End If
  End Sub

  ''' <summary>
  ''' Deep-copies the serialized data through ObjectTranslator.Copy. Package, Path, QuestionMap and
  ''' RemovedItems are not carried over, so the copy needs Package set and Sort called before
  ''' navigating.
  ''' </summary>
  Public Function Copy() As NutritionAssessmentContactPackage
    Dim objCopy As New NutritionAssessmentContactPackage
    With objCopy
      .Comments = CType(ObjectTranslator.Copy(mComments), InterviewComments)
      .Contacts = CType(ObjectTranslator.Copy(mContacts), NutritionAssessmentContacts)
      .ContactItems = CType(ObjectTranslator.Copy(mContactItems), NutritionAssessmentContactItems)
      ' The copy's constructor has already seeded each counter at 0, and the setter keeps the
      ' lower value. A source counter at -4 therefore arrives as -4, while the copy never takes a
      ' value above 0 for those keys.
      .Counters = Counters.Select(Function(x) x).ToDictionary(Function(x) x.Key, Function(x) x.Value)
      .RiskFactors = CType(ObjectTranslator.Copy(mRiskFactors), NutritionAssessmentContactItemRiskFactors)
      .ShortAnswers = CType(ObjectTranslator.Copy(mShortAnswers), InterviewShortAnswers)
    End With
    Return objCopy
  End Function

  ''' <summary>
  ''' Moves the package's agencies whose AgencyID equals the state office agency ID to the front,
  ''' then lets the package prepare for ContactDate and rebuilds QuestionMap from the new agency
  ''' order. Path is not cleared here.
  ''' </summary>
  Public Sub Sort(ByVal ContactDate As Date)
    Dim agencies As InterviewAgencys

    If Package IsNot Nothing Then
      Dim lstQuestions As InterviewQuestions
      agencies = Package.Agencies
      If agencies IsNot Nothing AndAlso agencies.Count > 0 Then
        ' Concatenating with an empty string turns a Nothing ID into an empty string for the
        ' comparison.
        Dim strStateAgencyID As String = "" & BusinessRules.GetStateOfficeAgencyID
        Dim lstAgencys As New InterviewAgencys

        ' Scanning from the end and inserting each match at position 0 keeps matching agencies in
        ' their original relative order: for A, S1, B, S2 the result is S1, S2, A, B. Removing
        ' during the backward scan leaves the indices still to be read unchanged.
        For intIndex As Integer = agencies.Count - 1 To 0 Step -1
          Dim item As InterviewAgency = agencies(intIndex)
          If item IsNot Nothing Then
            If item.AgencyID = strStateAgencyID Then
              lstAgencys.Insert(0, item)
              agencies.Remove(item)
            End If
          End If
        Next intIndex
        For intIndex As Integer = 0 To agencies.Count - 1
          Dim item As InterviewAgency = agencies(intIndex)
          If item IsNot Nothing Then lstAgencys.Add(item)
        Next intIndex
        Package.Agencies = lstAgencys
      End If
      ' QuestionMap is built from Agencies as read after this call.
      Package.PrepareForContact(ContactDate)
      ' Each agency contributes its questions in GetQuestions order, so QuestionMap lists all
      ' questions of the first agency before any of the second.
      QuestionMap.Clear()
      agencies = Package.Agencies
      If agencies IsNot Nothing AndAlso agencies.Count > 0 Then
        For intAgencyIndex As Integer = 0 To agencies.Count - 1
          Dim objAgency As InterviewAgency = agencies(intAgencyIndex)
          If objAgency IsNot Nothing Then
            lstQuestions = Package.GetQuestions(objAgency.InterviewID)
            If lstQuestions IsNot Nothing AndAlso lstQuestions.Count > 0 Then
              For intQuestionIndex As Integer = 0 To lstQuestions.Count - 1
                Dim objQuestion As InterviewQuestion = lstQuestions(intQuestionIndex)
                If objQuestion IsNot Nothing Then
                  QuestionMap.Add(New KeyValuePair(Of InterviewAgency, InterviewQuestion)(objAgency, objQuestion))
                End If
              Next intQuestionIndex
            End If
          End If
        Next intAgencyIndex
      End If
    End If
  End Sub

#Region "Movement Logic"
  ''' <summary>
  ''' One-based position of the current pair in QuestionMap, or 0 with no current pair. IndexOf
  ''' compares KeyValuePair values field by field, so a current pair missing from the map also gives
  ''' 0.
  ''' </summary>
  Public ReadOnly Property QuestionIndex() As Integer
    Get
      If Path.Count > 0 Then Return QuestionMap.IndexOf(Path(Path.Count - 1)) + 1
      Return 0
    End Get
  End Property

  ''' <summary>
  ''' Reads the field directly, so asking for the count does not create the list.
  ''' </summary>
  Public ReadOnly Property QuestionCount() As Integer
    Get
      If mQuestionMap IsNot Nothing Then Return mQuestionMap.Count
      Return 0
    End Get
  End Property

  ''' <summary>
  ''' At least one entry always stays on Path, so moving back can never leave the first question.
  ''' </summary>
  Public Function CanMovePrevious() As Boolean
    Return Path.Count > 1
  End Function

  ''' <summary>
  ''' Returns False when the map has fewer than two pairs. The end-of-map test compares references
  ''' and only runs once Path holds two or more entries, so from the first question this returns
  ''' True whenever the map has two or more pairs.
  ''' </summary>
  Public Function CanMoveNext() As Boolean
    If QuestionMap.Count <= 1 Then Return False
    If Path.Count > 1 AndAlso QuestionMap.Count > 1 Then
      Dim agency As InterviewAgency = Me.Agency
      Dim question As InterviewQuestion = Me.Question
      Dim objLastAgency As InterviewAgency = QuestionMap(QuestionMap.Count - 1).Key
      Dim objLastQuestion As InterviewQuestion = QuestionMap(QuestionMap.Count - 1).Value
      If agency Is objLastAgency AndAlso question Is objLastQuestion Then Return False
    End If
    Return True
  End Function

  ''' <summary>
  ''' Restarts the route at the first pair in QuestionMap. Path stays empty when the map is empty.
  ''' </summary>
  Private Sub MoveFirst()
    Path.Clear()
    If mQuestionMap IsNot Nothing AndAlso QuestionMap.Count > 0 Then
      Path.Add(mQuestionMap(0))
    End If
  End Sub

  Public Sub MovePrevious()
    If CanMovePrevious() AndAlso Path.Count > 0 Then Path.RemoveAt(Path.Count - 1)
  End Sub

  ''' <summary>
  ''' With no current pair, this starts at the first pair. Otherwise the answers recorded for the
  ''' current question can pick a target question within the same agency; failing that, it advances
  ''' to the pair after the current one in QuestionMap. The target is pushed onto Path only when it
  ''' is found in QuestionMap; otherwise nothing happens.
  ''' </summary>
  Public Sub MoveNext()
    If Path.Count = 0 Then
      MoveFirst()
    ElseIf CanMoveNext() Then
      Dim objNextAgency As InterviewAgency = Nothing
      Dim objNextQuestion As InterviewQuestion = Nothing
      ' Uses the items stored by SaveItemList or CompactData, so answers must be saved before
      ' moving on if they are to steer the route.
      Dim items As NutritionAssessmentContactItems = GetContactItems(Agency.InterviewAgencyID, CInt(Question.InterviewQuestionID))
      If items IsNot Nothing AndAlso items.Count > 0 Then
        For intItemIndex As Integer = 0 To items.Count - 1
          Dim item As NutritionAssessmentContactItem = items(intItemIndex)
          If item IsNot Nothing Then
            ' Items are tried in order. The first one for which GetPreviousQuestion, or failing
            ' that GetNextQuestion with Integer.MaxValue, returns a question decides the target.
            objNextQuestion = Package.GetPreviousQuestion(Agency.InterviewAgencyID, CInt(Question.InterviewQuestionID), item.InterviewAnswerID)
            If objNextQuestion Is Nothing Then objNextQuestion = Package.GetNextQuestion(Agency.InterviewAgencyID, CInt(Question.InterviewQuestionID), item.InterviewAnswerID, Integer.MaxValue)
            If objNextQuestion IsNot Nothing Then
              objNextAgency = Agency
              Exit For
            End If
          End If
        Next intItemIndex
      End If
      ' Falls back to map order. The scan runs backwards and remembers the pair just seen, so on
      ' reaching the current pair the remembered one is the pair after it. For the map P0, P1, P2
      ' with P1 current, P2 is remembered at index 2 and chosen at index 1. With P2 current
      ' nothing is remembered, and the move does nothing.
      If objNextQuestion Is Nothing AndAlso Path.Count > 0 Then
        Dim objPreviousAgency As InterviewAgency = Nothing
        Dim objPreviousQuestion As InterviewQuestion = Nothing
        For intIndex As Integer = QuestionMap.Count - 1 To 0 Step -1
          If QuestionMap(intIndex).Key Is Agency Then
            If QuestionMap(intIndex).Value Is Question Then
              objNextAgency = objPreviousAgency
              objNextQuestion = objPreviousQuestion
              Exit For
            End If
          End If
          objPreviousAgency = QuestionMap(intIndex).Key
          objPreviousQuestion = QuestionMap(intIndex).Value
        Next intIndex
      End If
      ' Looks the target up by reference in QuestionMap and pushes that stored pair, so Path
      ' entries are the map's own pairs. A target question that is not in the map for that agency
      ' is not pushed.
      If objNextAgency IsNot Nothing AndAlso objNextQuestion IsNot Nothing Then
        For intIndex As Integer = QuestionMap.Count - 1 To 0 Step -1
          If QuestionMap(intIndex).Key Is objNextAgency Then
            If QuestionMap(intIndex).Value Is objNextQuestion Then
              Path.Add(QuestionMap(intIndex))
              Exit For
            End If
          End If
        Next intIndex
      End If
    End If
  End Sub

#End Region

  ''' <summary>
  ''' Returns a new collection holding the shared item objects for one agency and question. Adding
  ''' to or removing from the result does not change ContactItems, but editing an item does.
  ''' </summary>
  Public Function GetContactItems(ByVal InterviewAgencyID As Integer, ByVal InterviewQuestionID As Integer) As NutritionAssessmentContactItems
    Dim items As New NutritionAssessmentContactItems
    If ContactItems IsNot Nothing AndAlso ContactItems.Count > 0 Then
      For intIndex As Integer = 0 To ContactItems.Count - 1
        Dim item As NutritionAssessmentContactItem = ContactItems(intIndex)
        If item IsNot Nothing Then
          If item.InterviewAgencyID = InterviewAgencyID AndAlso item.InterviewQuestionID = InterviewQuestionID Then
            items.Add(item)
          End If
        End If
      Next intIndex
    End If
    Return items
  End Function

  ''' <summary>
  ''' Same filtering as GetContactItems, matching risk factors on their contact item ID. An ID with
  ''' no factors yields an empty collection.
  ''' </summary>
  Public Function GetContactItemRiskFactors(ByVal NutritionAssessmentContactItemID As Integer) As NutritionAssessmentContactItemRiskFactors
    Dim items As New NutritionAssessmentContactItemRiskFactors
    If RiskFactors IsNot Nothing AndAlso RiskFactors.Count > 0 Then
      For intIndex As Integer = 0 To RiskFactors.Count - 1
        Dim item As NutritionAssessmentContactItemRiskFactor = RiskFactors(intIndex)
        If item IsNot Nothing Then
          If item.NutritionAssessmentContactItemID = NutritionAssessmentContactItemID Then
            items.Add(item)
          End If
        End If
      Next intIndex
    End If
    Return items
  End Function

  ''' <summary>
  ''' Replaces what is stored for the current question with the answers at SelectedIndices. The old
  ''' items for the question and their risk factors are taken out. Items are then reused or created
  ''' to match the selection and added back. New risk factors come either from the package's rules
  ''' for each chosen answer or, for a single selection, from ExpectedRiskFactors. Needs a current
  ''' pair from MoveNext, a set Package and a Contact. An empty selection leaves the question with
  ''' no items.
  ''' </summary>
  Public Sub SaveItemList(ByVal SelectedIndices As List(Of Integer), _
                          ByVal AmountBreastfeeding2 As String, _
                          Optional ByVal CommentText As String = Nothing, _
                          Optional ByVal ShortAnswerText As String = Nothing, _
                          Optional ByVal ExpectedRiskFactors As List(Of String) = Nothing)
    Dim answers As InterviewAnswers
    Dim seleted As InterviewAnswers

    ' Blank text gives ID 0, and repeated text reuses the existing row's ID.
    Dim intCommentID As Integer = AddComment(CommentText)
    Dim intShortAnswerID As Integer = AddShortAnswer(ShortAnswerText)
    Dim items As NutritionAssessmentContactItems = GetContactItems(Agency.InterviewAgencyID, CInt(Question.InterviewQuestionID))
    Dim item As NutritionAssessmentContactItem
    Dim selecteditems As NutritionAssessmentContactItems
    ' The old items are taken out of ContactItems first so the same objects can be reused below;
    ' the local list still holds them.
    For intItemIndex As Integer = items.Count - 1 To 0 Step -1
      item = items(intItemIndex)
      If ContactItems.Contains(item) Then ContactItems.Remove(item)
    Next intItemIndex
    ' The old items' risk factors are gathered and removed from RiskFactors; their IDs are
    ' recycled further down.
    Dim factors As New NutritionAssessmentContactItemRiskFactors
    For intIndex As Integer = 0 To items.Count - 1
      factors.AddRange(GetContactItemRiskFactors(items(intIndex).NutritionAssessmentContactItemID))
    Next intIndex
    For intIndex As Integer = factors.Count - 1 To 0 Step -1
      Dim item2 As NutritionAssessmentContactItemRiskFactor = factors(intIndex)
      If Me.RiskFactors.Contains(item2) Then Me.RiskFactors.Remove(item2)
    Next intIndex

    ' The selection follows the order of the answers, not the order of SelectedIndices, and an
    ' index outside the answer list is ignored. Indices 2 and 0 over three answers select answers
    ' 0 and 2, in that order.
    answers = Package.GetAnswers(Agency.InterviewAgencyID, 0, CInt(Question.InterviewQuestionID), 0)
    seleted = New InterviewAnswers
    For intIndex1 As Integer = 0 To answers.Count - 1
      If SelectedIndices.Contains(intIndex1) Then seleted.Add(answers(intIndex1))
    Next intIndex1
    ' The old items are reused in place and keep their item IDs. The list is padded with new items
    ' or trimmed from the end to one item per selected answer. Two old items and three selected
    ' answers add one new item; three old items and one selected answer drop the last two.
    selecteditems = items
    While selecteditems.Count < seleted.Count
      Dim selecteditem As New NutritionAssessmentContactItem
      selecteditem.NutritionAssessmentContactItemID = GetNextValue(GetType(NutritionAssessmentContactItem).Name)
      selecteditem.NutritionAssessmentContactID = Contact.NutritionAssessmentContactID
      selecteditems.Add(selecteditem)
    End While
    While selecteditems.Count > seleted.Count
      selecteditems.RemoveAt(selecteditems.Count - 1)
    End While
    For intIndex As Integer = 0 To selecteditems.Count - 1
      Dim selecteditem As NutritionAssessmentContactItem = selecteditems(intIndex)
      Dim answer As InterviewAnswer = seleted(intIndex)
      selecteditem.InterviewAgencyID = Agency.InterviewAgencyID
      selecteditem.InterviewID = Agency.InterviewID
      selecteditem.InterviewQuestionID = Question.InterviewQuestionID
      selecteditem.InterviewAnswerID = answer.InterviewAnswerID
      selecteditem.InterviewCommentID = intCommentID
      selecteditem.InterviewShortAnswerID = intShortAnswerID
    Next intIndex

    If selecteditems IsNot Nothing AndAlso selecteditems.Count > 0 Then ContactItems.AddRange(selecteditems)

    ' Distinct IDs of the risk factors just removed, in order, to be handed out again before any
    ' new counter values.
    Dim lstRiskFactorIDs As New List(Of Integer)
    For intIndex As Integer = 0 To factors.Count - 1
      Dim factor As NutritionAssessmentContactItemRiskFactor = factors(intIndex)
      If factor IsNot Nothing AndAlso Not lstRiskFactorIDs.Contains(factor.NutritionAssessmentContactItemRiskFactorID) Then
        lstRiskFactorIDs.Add(factor.NutritionAssessmentContactItemRiskFactorID)
      End If
    Next intIndex

    Dim riskfactors As New NutritionAssessmentContactItemRiskFactors
    ' When ExpectedRiskFactors is Nothing, the package's risk factors for each chosen answer are
    ' used, and each is tagged with AmountBreastfeeding2.
    If ExpectedRiskFactors Is Nothing AndAlso selecteditems.Count > 0 Then
      For intIndex As Integer = 0 To selecteditems.Count - 1
        Dim selecteditem As NutritionAssessmentContactItem = selecteditems(intIndex)
        If selecteditem IsNot Nothing Then
          Dim objInterviewAgencyRiskFactors As InterviewAgencyRiskFactors
          objInterviewAgencyRiskFactors = _
            Package.GetRiskFactors(selecteditem.InterviewAgencyID, _
                                   0, _
                                   CInt(selecteditem.InterviewQuestionID), _
                                   selecteditem.InterviewAnswerID)
          If objInterviewAgencyRiskFactors IsNot Nothing AndAlso objInterviewAgencyRiskFactors.Count > 0 Then
            For intIndex1 As Integer = 0 To objInterviewAgencyRiskFactors.Count - 1
              Dim objInterviewAgencyRiskFactor As InterviewAgencyRiskFactor = _
                    objInterviewAgencyRiskFactors(intIndex1)
              If objInterviewAgencyRiskFactor IsNot Nothing Then
                Dim riskfactor As New NutritionAssessmentContactItemRiskFactor
                riskfactor.NutritionAssessmentContactID = selecteditem.NutritionAssessmentContactID
                riskfactor.NutritionAssessmentContactItemID = selecteditem.NutritionAssessmentContactItemID
                riskfactor.NutritionAssessmentContactItemRiskFactorID = GetNextRiskFactorID(lstRiskFactorIDs)
                riskfactor.InterviewAgencyID = selecteditem.InterviewAgencyID
                riskfactor.RiskFactorID = objInterviewAgencyRiskFactor.RiskFactorID
                riskfactor.AmountBreastfeeding2 = AmountBreastfeeding2
                riskfactors.Add(riskfactor)
              End If
            Next intIndex1
          End If
        End If
      Next intIndex
    ElseIf ExpectedRiskFactors IsNot Nothing Then
      ' Explicit risk factor IDs are applied only when exactly one answer is selected. With any
      ' other count no risk factors are added, and the old ones are already gone. Null or empty
      ' IDs are skipped.
      If selecteditems.Count = 1 AndAlso ExpectedRiskFactors.Count > 0 Then
        Dim selecteditem As NutritionAssessmentContactItem = selecteditems(0)
        For intIndex As Integer = 0 To ExpectedRiskFactors.Count - 1
          Dim strRiskFactorID As String = ExpectedRiskFactors(intIndex)
          If Not String.IsNullOrEmpty(strRiskFactorID) Then
            Dim riskfactor As New NutritionAssessmentContactItemRiskFactor
            riskfactor.NutritionAssessmentContactID = selecteditem.NutritionAssessmentContactID
            riskfactor.NutritionAssessmentContactItemID = selecteditem.NutritionAssessmentContactItemID
            riskfactor.NutritionAssessmentContactItemRiskFactorID = GetNextRiskFactorID(lstRiskFactorIDs)
            riskfactor.InterviewAgencyID = selecteditem.InterviewAgencyID
            riskfactor.RiskFactorID = strRiskFactorID
            riskfactor.AmountBreastfeeding2 = AmountBreastfeeding2
            riskfactors.Add(riskfactor)
          End If
        Next intIndex
      End If
    End If
    If riskfactors IsNot Nothing AndAlso riskfactors.Count > 0 Then
      Me.RiskFactors.AddRange(riskfactors)
    End If
  End Sub

  ''' <summary>
  ''' Hands out recycled IDs first, removing each from the caller's list, and then falls back to the
  ''' counter. With old IDs -7 and -9 and three new factors, the factors get -7, -9 and the next
  ''' counter value.
  ''' </summary>
  Private Function GetNextRiskFactorID(ByRef OldRiskFactorIDs As List(Of Integer)) As Integer
    If OldRiskFactorIDs IsNot Nothing AndAlso OldRiskFactorIDs.Count > 0 Then
      GetNextRiskFactorID = OldRiskFactorIDs(0)
      OldRiskFactorIDs.RemoveAt(0)
    Else
      GetNextRiskFactorID = GetNextValue(GetType(NutritionAssessmentContactItemRiskFactor).Name)
    End If
  End Function

  ''' <summary>
  ''' Returns True when some question after the current pair in QuestionMap, and not already on
  ''' Path, requires an answer but has no contact item for its agency and question. An item with
  ''' InterviewAnswerID 0 counts as answered. With no current pair the scan starts at index 1, so
  ''' the first pair is not checked.
  ''' </summary>
  Public Function HasUnansweredRequiredQuestions() As Boolean
    If QuestionMap IsNot Nothing AndAlso QuestionMap.Count > 0 Then
      Dim intIndex As Integer = 0
      ' A current pair missing from QuestionMap gives -1 from IndexOf, so the scan then starts at
      ' index 0.
      If Path IsNot Nothing AndAlso Path.Count > 0 Then intIndex = QuestionMap.IndexOf(Path(Path.Count - 1))
      For intIndex1 As Integer = intIndex + 1 To QuestionMap.Count - 1
        Dim pair As KeyValuePair(Of InterviewAgency, InterviewQuestion) = QuestionMap(intIndex1)
        If pair.Value IsNot Nothing AndAlso Not Path.Contains(pair) Then
          If pair.Value.RequireAnswer Then
            Dim blnAnswered As Boolean = False
            If ContactItems IsNot Nothing AndAlso ContactItems.Count > 0 Then
              For intIndex2 As Integer = 0 To ContactItems.Count - 1
                Dim contactItem As NutritionAssessmentContactItem = ContactItems(intIndex2)
                If contactItem IsNot Nothing AndAlso _
                   contactItem.InterviewAgencyID = pair.Key.InterviewAgencyID AndAlso _
                   contactItem.InterviewQuestionID = pair.Value.InterviewQuestionID Then
                  blnAnswered = True
                  Exit For
                End If
              Next intIndex2
            End If
            If Not blnAnswered Then
              Return True
            End If
          End If
        End If
      Next intIndex1

    End If
    Return False
  End Function

  ''' <summary>
  ''' Distinct RiskFactorID values across all stored risk factors, in first-seen order. It reads the
  ''' field, so no collection is created when none exists.
  ''' </summary>
  Public Function GetAssignedRiskFactors() As List(Of String)
    Dim oResults As New List(Of String)
    If mRiskFactors IsNot Nothing AndAlso mRiskFactors.Count > 0 Then
      For intIndex As Integer = 0 To mRiskFactors.Count - 1
        Dim factor As NutritionAssessmentContactItemRiskFactor = mRiskFactors(intIndex)
        If Not oResults.Contains(factor.RiskFactorID) Then oResults.Add(factor.RiskFactorID)
      Next intIndex
    End If
    Return oResults
  End Function


  ''' <summary>
  ''' Result of GetAnswerData. Indices are positions in the package's answer list for the question,
  ''' in the same form that SaveItemList takes.
  ''' </summary>
  Public Class AnswerData
    Public CommentText As String
    Public ShortAnswerText As String
    Public Indices As List(Of Integer)
    Public RiskFactors As NutritionAssessmentContactItemRiskFactors
  End Class
End Class
