' Shows a household's past income screenings in a tree view, with one node per screening day and
' child nodes for adjunctive eligibility. BindPreviousIncomeContacts first rebuilds two lookup
' caches from service calls for every household member, keyed by screen date and StateWicId, and
' then walks the household's income contacts, newest first, to build the date nodes. Each date
' node's text carries the amount, proof of income, household size and household adjunctive items,
' and its Tag holds "MM/dd/yyyy - StateWicId". RefreshCurrentIncomeNode later rewrites only the
' first date node from the current contact's in-memory adjunctive data. Tree selection is
' re-raised to the host through IncomeTV_AfterSelect.
Imports WIC.Participant
Imports WIC.Participant.dsAdjEligibilityContact
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports System.Text
Imports System.Security.Principal
Imports System.Threading
Imports DRALENIA.BPDS
Imports WIC.Common

''' <summary>
''' Callers set HouseholdMembers and IncomeContacts, plus CurrentIncomeContact where one exists,
''' before BindPreviousIncomeContacts; RefreshCurrentIncomeNode relies on the adjunctive lookup that
''' the bind loads.
''' </summary>
Public Class ctlIncomeHistory
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' With this custom format, a value of 25000 renders as "25,000", but 0 renders as an empty
    ''' string; CurrencyValueWithZero covers that case.
    ''' </summary>
    Const CurrencyValue As String = "{0:#,###,###}"
    ''' <summary>
    ''' Used only for amounts of zero or less, so a zero income shows as "$0" with no frequency
    ''' suffix.
    ''' </summary>
    Const CurrencyValueWithZero As String = "{0:0}"
    Const Dollar As String = "$"
    Const CommaWithSpace As String = ", "
    Const Space As String = " "
    Const ColonWithSpace As String = ": "
    Const SemiColonWithSpace As String = "; "
    ''' <summary>
    ''' The proof code description is wrapped in these brackets, so "Name [proof]" is also the exact
    ''' key that household items are de-duplicated by.
    ''' </summary>
    Const ProofCodeSeperatorStart As String = "["
    Const ProofCodeSeperatorEnd As String = "]"
    Const ParentNodeHeader As String = "Income Screening Contacts"
    ''' <summary>
    ''' XX, YY and ZZ are placeholder tokens inside frequency descriptions that LineItemDescription
    ''' substitutes with item values.
    ''' </summary>
    Const XX As String = "xx"
    Const YY As String = "yy"
    Const ZZ As String = "zz"

    Private mHouseholdMembers As Members
    Private mIncomeContacts As IncomeContacts
    Private mIsEnabled As Boolean
    Private mCurrentIncomeContact As IncomeContact
    Private mAdjunctiveEligibilty As AdjunctiveEligibility
    Private mOtherHouseholdAdjuctives As New AdjunctiveEligibilityContact
    ''' <summary>
    ''' Holds one income contact per (screen date, StateWicId) pair, gathered from every household
    ''' member; it is refilled on each load.
    ''' </summary>
    Private mIncomeContactsbyDateAndStatewicid As New WIC.Common.Dictionary2Key(Of System.DateTime, Integer, IncomeContact)
    ''' <summary>
    ''' Holds a list of adjunctive item rows per (screen date, StateWicId) pair; GetList returns the
    ''' rows for one member on one screening day.
    ''' </summary>
    Private mAdjEligContactsDateAndStatewicid As New WIC.Common.DictionaryList2Key(Of DateTime, Integer, dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow)


    Public WriteOnly Property HouseholdMembers() As Members
        Set(ByVal Value As Members)
            mHouseholdMembers = Value
        End Set
    End Property
    Public WriteOnly Property IncomeContacts() As IncomeContacts
        Set(ByVal Value As IncomeContacts)
            Me.mIncomeContacts = Value
        End Set
    End Property
    Public Property IsEnabled() As Boolean
        Get
            Return mIsEnabled
        End Get
        Set(ByVal Value As Boolean)
            mIsEnabled = Value
            ' Only the tree view follows this flag; the stored value is just echoed back by the
            ' getter.
            tvIncomeContacts.Enabled = Value
        End Set
    End Property
    Public Property CurrentIncomeContact() As IncomeContact
        Get
            Return mCurrentIncomeContact
        End Get
        Set(ByVal Value As IncomeContact)
            mCurrentIncomeContact = Value
        End Set
    End Property

    ''' <summary>
    ''' Filled during BindPreviousIncomeContacts with other members' individual adjunctive items
    ''' screened today; it is replaced by a new empty instance at the start of every bind.
    ''' </summary>
    Public ReadOnly Property OtherHouseholdAdjuctiveItems() As AdjunctiveEligibilityContact
        Get
            Return mOtherHouseholdAdjuctives
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the whole tree. Contacts that fall on the same calendar day share one date node, so
    ''' adjunctive details from several members' contacts accumulate under that node. Any exception
    ''' is passed to the host form's handler instead of propagating.
    ''' </summary>
    Public Sub BindPreviousIncomeContacts()
        Dim imagelist As New ImageList()
        Dim ParentNode As TreeNode
        Dim ScreenDate As DateTime
        Dim selectedNode As Boolean = False
        Dim incomeContact As New IncomeContact
        Dim IncomeContactNode As TreeNode
        Dim IncomeContactFound As Boolean
        Dim tvNode As New TreeNode
        Dim sb As StringBuilder
        Dim nodeList As ArrayList
        Dim member As New Member
        Dim tvNodeAdj As New TreeNode
        Dim childNode As TreeNode
        Dim incomeFilters As Filters
        Dim viewFreqSuffix As String
        Dim resManager As New ResourceManager
        Dim splittedText() As String = Nothing
        Dim householdMember As New Member
        Dim memberIncomeContacts As New Members
        Dim incomeContactNew As New IncomeContact

        Try
            'Loading the collections
            LoadAdjunctiveEligibilties()
            LoadIncomeContactsANDAdjEligContactsCache()
            ' Reset on every bind so that today's other-member items are collected only from this
            ' pass.
            mOtherHouseholdAdjuctives = New AdjunctiveEligibilityContact

            tvIncomeContacts.Nodes.Clear()
            ' Image index 0 is the folder used by the root node; index 1 is the note used by every
            ' date and detail node.
            imagelist.Images.Add(resManager.GetImage(ResourceManager.ImageList16.FilledFolder))
            imagelist.Images.Add(resManager.GetImage(ResourceManager.ImageList16.FilledNote))
            ' The new image list is swapped in first, and the previous one is disposed afterwards
            ' so its image resources are released.
            Dim oldImageList As ImageList = Me.tvIncomeContacts.ImageList
            Me.tvIncomeContacts.ImageList = imagelist
            If oldImageList IsNot Nothing AndAlso oldImageList IsNot imagelist Then oldImageList.Dispose()
            If ((mHouseholdMembers IsNot Nothing) Or (mIncomeContacts IsNot Nothing)) Then
                ParentNode = tvIncomeContacts.Nodes.Add(ParentNodeHeader)
                tvIncomeContacts.SelectedNode = tvIncomeContacts.Nodes(0)
                tvIncomeContacts.Nodes.Item(0).ImageIndex = 0

                ' The business rule gives the number of periods per year; for example, 12 appends
                ' "/month" to a positive amount, and any value other than 52, 12 or 1 appends
                ' nothing.
                Select Case LocalCache.BusinessRules.GetIncomeViewFrequency
                    Case 52 : viewFreqSuffix = "/week"
                    Case 12 : viewFreqSuffix = "/month"
                    Case 1 : viewFreqSuffix = "/year"
                    Case Else : viewFreqSuffix = ""
                End Select
                ' Newest first, so the first child of the root is always the most recent screening
                ' day, which is the node RefreshCurrentIncomeNode rewrites.
                mIncomeContacts.Sort("ScreenDate", SortDirection.Descending)
                For Each incomeContact In mIncomeContacts
                    Dim sb2 As New StringBuilder
                    Dim proofOfIncome As String
                    selectedNode = False
                    If (ParentNode.Nodes.Count > 0) Then
                        For Each IncomeContactNode In ParentNode.Nodes

                            ' A date node's text always begins with the screen date in MM/dd/yyyy
                            ' followed by ";", so the part before the first semicolon is converted
                            ' back to a Date to find an existing node for the same day.
                            splittedText = IncomeContactNode.Text.ToString().Trim().Split(New Char() {";"})
                            If splittedText.Length > 0 Then
                                ScreenDate = splittedText(0)
                            End If
                            ' A day difference of zero matches contacts on the same calendar day
                            ' whatever their time; the existing node is then reused and no new
                            ' text is built.
                            If (DateDiff(DateInterval.Day, incomeContact.ScreenDate, ScreenDate) = 0) Then
                                tvNode = IncomeContactNode
                                selectedNode = True
                                Exit For
                            End If
                        Next
                    End If
                    If (Not selectedNode) Then
                        sb = New StringBuilder(incomeContact.ScreenDate.ToString("MM/dd/yyyy"))


                        ' For example, a positive amount of 1500 with a frequency of 12 gives ";
                        ' $1,500/month".
                        If incomeContact.GetAmount() > 0 Then
                            sb.Append(SemiColonWithSpace).Append(Dollar).Append(String.Format(CurrencyValue, incomeContact.GetAmount())).Append(viewFreqSuffix)
                        Else
                            sb.Append(SemiColonWithSpace).Append(Dollar).Append(String.Format(CurrencyValueWithZero, incomeContact.GetAmount()))
                        End If

                        proofOfIncome = ""
                        ' Gathers proof of income descriptions from every household member's
                        ' contact on this screen date, not only from the contact being shown.
                        For Each householdMember In mHouseholdMembers
                            mIncomeContactsbyDateAndStatewicid.TryGetValue(incomeContact.ScreenDate, householdMember.StateWicId, incomeContactNew)
                            If (incomeContactNew IsNot Nothing) Then
                                If incomeContactNew.IncomeItems IsNot Nothing AndAlso incomeContactNew.IncomeItems.Count > 0 Then
                                    For Each mincome As IncomeItem In incomeContactNew.IncomeItems
                                        Dim pOITypes As String = LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.INCOME_PROOF_TYPE, mincome.ProofOfIncome, False)
                                        If proofOfIncome = "" Then
                                            proofOfIncome = pOITypes
                                        Else
                                            ' The check is a substring test, so a description
                                            ' already contained anywhere in the accumulated text
                                            ' is not added again.
                                            If (proofOfIncome.IndexOf(pOITypes) = -1) Then proofOfIncome = proofOfIncome + ", " + pOITypes
                                        End If
                                    Next
                                End If
                            End If
                        Next

                        If proofOfIncome <> "" Then
                            sb.Append(" ").Append(proofOfIncome)
                        End If
                        sb.Append(SemiColonWithSpace).Append("HH Size").Append(ColonWithSpace).Append(incomeContact.HouseholdSize)

                        IncomeContactFound = False
                        ' Checks whether the household's contact list also has an entry for the
                        ' current member on this date; if it does, the node's Tag uses the current
                        ' member's StateWicId instead of the contact's.
                        If Not mCurrentIncomeContact Is Nothing Then
                            incomeFilters = New Filters
                            incomeFilters.Add(New Filter("StateWicId", OperatorType.Equal, mCurrentIncomeContact.StateWicId), ComparerType.[And])
                            incomeFilters.Add(New Filter("ScreenDate", OperatorType.Equal, incomeContact.ScreenDate), ComparerType.[And])
                            If (mIncomeContacts.Contains(incomeFilters)) Then
                                IncomeContactFound = True
                            End If
                        End If


                        tvNode = New TreeNode(sb.ToString())
                        ' A Tag is set only when there is a current income contact; without one
                        ' the date nodes carry no Tag.
                        If Not mCurrentIncomeContact Is Nothing Then
                            ' An OriginalScreenDate whose text equals the default DateTime's text
                            ' is treated as unset, and the Tag then falls back to ScreenDate.
                            If incomeContact.OriginalScreenDate.ToString() <> "1/1/0001 12:00:00 AM" Then
                                If IncomeContactFound Then
                                    tvNode.Tag = incomeContact.OriginalScreenDate.ToString("MM/dd/yyyy") & " - " & mCurrentIncomeContact.StateWicId
                                Else
                                    tvNode.Tag = incomeContact.OriginalScreenDate.ToString("MM/dd/yyyy") & " - " & incomeContact.StateWicId
                                End If
                            Else
                                If IncomeContactFound Then
                                    tvNode.Tag = incomeContact.ScreenDate.ToString("MM/dd/yyyy") & " - " & mCurrentIncomeContact.StateWicId
                                Else
                                    tvNode.Tag = incomeContact.ScreenDate.ToString("MM/dd/yyyy") & " - " & incomeContact.StateWicId
                                End If

                            End If
                        End If

                        tvNode.ImageIndex = 1
                        tvNode.SelectedImageIndex = 1
                        ParentNode.Nodes.Add(tvNode)
                    End If

                    'Build data for the IncomeContact
                    With tvNode

                        ' The household list is searched first, and the service is called only
                        ' when the member is not in it.
                        member = GetMember(incomeContact.StateWicId)
                        If (member Is Nothing) Then member = ServiceAgents.Instance.ParticipantServicesAgent.GetMember(incomeContact.StateWicId)

                        'for the non economic adjunctive eligibility information

                        sb = New StringBuilder

                        Dim AdjEligFound As Boolean = False
                        ' Only rows for this contact's screen date and member are read from the
                        ' cache, which was filled from every member's history.
                        For Each dsAdjEligItem As INCOMECONTACTADJUNCTIVEITEMRow In mAdjEligContactsDateAndStatewicid.GetList(incomeContact.ScreenDate, member.StateWicId)
                            If Not (AdjEligFound) Then AdjEligFound = True

                            Dim strAdjunID As String = String.Empty
                            Dim adjunctiveIdType As String = String.Empty
                            strAdjunID = mAdjunctiveEligibilty.GetAdjunctiveIDName(dsAdjEligItem.ADJUNCTIVEID)
                            adjunctiveIdType = mAdjunctiveEligibilty.GetAdjunctiveIDType(dsAdjEligItem.ADJUNCTIVEID)
                            ' A null PROOFCODE column is read as an empty code instead of being
                            ' trimmed.
                            Dim proofCode As String = GetProofCode(adjunctiveIdType, If(dsAdjEligItem.IsPROOFCODENull(), "", dsAdjEligItem.PROOFCODE.Trim()))

                            ' Rows flagged "Y" form an individual line for the member, and every
                            ' other row is treated as household-level.
                            If dsAdjEligItem.INDIVIDUALONLY.Trim(" ") = "Y" Then 'Individual adjunctive eligibility
                                ' Only rows that belong to this contact's own member go into the
                                ' individual child line.
                                If dsAdjEligItem.STATEWICID = incomeContact.StateWicId Then
                                    If sb.Length = 0 Then
                                        sb.Append(member.FirstName).Append(" ").Append(member.MiddleInitial).Append(" ").Append(member.LastName).Append(" Individual Adjunctive Eligibility: ")
                                        sb.Append(strAdjunID).Append(" ").Append(ProofCodeSeperatorStart).Append(proofCode).Append(ProofCodeSeperatorEnd)
                                    Else
                                        sb.Append(CommaWithSpace).Append(strAdjunID).Append(" ").Append(ProofCodeSeperatorStart).Append(proofCode).Append(ProofCodeSeperatorEnd)
                                    End If
                                End If
                                'For holding/storing the other household member's individual ADJ info. when the screen date is the current date
                                If Not mCurrentIncomeContact Is Nothing Then
                                    ' Individual items for today that belong to someone other than
                                    ' the current member are copied into OtherHouseholdAdjuctives,
                                    ' using the current thread's identity name as the user.
                                    If (dsAdjEligItem.SCREENDATE = Date.Today And dsAdjEligItem.STATEWICID <> mCurrentIncomeContact.StateWicId) Then
                                        ' Formatting the date as "M/dd/yyyy" and converting it
                                        ' back with CDate drops any time of day.
                                        mOtherHouseholdAdjuctives.AddAdjunctiveEligibilityContactRow(dsAdjEligItem.STATEWICID, CDate(dsAdjEligItem.SCREENDATE.ToString("M/dd/yyyy")), dsAdjEligItem.ADJUNCTIVEID, dsAdjEligItem.PROOFCODE, dsAdjEligItem.INDIVIDUALONLY, Thread.CurrentPrincipal.Identity.Name)
                                    End If
                                End If
                            Else
                                If (sb2.Length = 0) Then
                                    sb2.Append("HH Adjunctive Eligibility").Append(ColonWithSpace).Append(strAdjunID).Append(" ").Append(ProofCodeSeperatorStart).Append(proofCode).Append(ProofCodeSeperatorEnd)
                                Else
                                    ' A household item already present as "Name [proof]" is
                                    ' skipped, so duplicates reported by several members appear
                                    ' once.
                                    If InStr(sb2.ToString(), strAdjunID & " [" & proofCode & "]", CompareMethod.Binary) = 0 Then
                                        sb2.Append(CommaWithSpace).Append(strAdjunID).Append(" ").Append(ProofCodeSeperatorStart).Append(proofCode).Append(ProofCodeSeperatorEnd)
                                    End If

                                End If
                            End If
                        Next

                        ' Child and text changes happen only when at least one cached row existed
                        ' for this member and day.
                        If AdjEligFound Then
                            If sb.Length > 0 Then
                                tvNodeAdj = New TreeNode(sb.ToString())
                                tvNodeAdj.ImageIndex = 1
                                tvNodeAdj.SelectedImageIndex = 1
                                If Not (tvNode.Nodes.Contains(tvNodeAdj)) Then
                                    tvNode.Nodes.Add(tvNodeAdj)
                                End If
                            End If

                            If sb2.Length > 0 Then
                                Dim strFinalAddText As String
                                Dim strTempAddText As String
                                ' Any earlier household segment is cut off before the new one is
                                ' appended. For example, in "A; HH Adjunctive Eligibility: X [p]"
                                ' InStr returns 4, and Substring(0, 4 - 3) keeps only "A", which
                                ' drops the "; " separator as well.
                                If InStr(tvNode.Text, "HH Adjunctive Eligibility", CompareMethod.Binary) <> 0 Then
                                    strFinalAddText = tvNode.Text.Substring(InStr(tvNode.Text, "HH Adjunctive Eligibility", CompareMethod.Binary) - 1)
                                    strTempAddText = tvNode.Text.Substring(0, InStr(tvNode.Text, "HH Adjunctive Eligibility", CompareMethod.Binary) - 3)
                                Else
                                    strFinalAddText = String.Empty
                                    strTempAddText = tvNode.Text
                                End If
                                ' The node text becomes the base text, then "; ", then this
                                ' contact's household segment, so on a shared date the last
                                ' contact processed decides that segment.
                                If sb2.Length > 0 Then tvNode.Text = strTempAddText & SemiColonWithSpace & sb2.ToString() Else tvNode.Text = strTempAddText
                            End If
                        End If
                    End With
                Next
                tvIncomeContacts.Nodes.Item(0).Expand()
            End If
            ' After a bind the newest date node is expanded; in Maintenance and CentralOffice
            ' modes nothing is selected, while in other modes selecting it raises AfterSelect and
            ' so IncomeTV_AfterSelect.
            If tvIncomeContacts.Nodes.Item(0).Nodes.Count > 0 Then
                tvIncomeContacts.Nodes.Item(0).Nodes.Item(0).ExpandAll()
                If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Maintenance OrElse WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.CentralOffice Then
                    tvIncomeContacts.SelectedNode = Nothing
                Else
                    tvIncomeContacts.SelectedNode = tvIncomeContacts.Nodes.Item(0).Nodes.Item(0)
                End If
            End If
        Catch ex As Exception
            ' Errors go to the host form's handler, so this control expects to sit on a
            ' DRALENIA.BPDS.Windows.Forms.Form.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            nodeList = Nothing
            tvNode = Nothing
            member = Nothing
            tvNodeAdj = Nothing
            resManager = Nothing
            imagelist = Nothing
            childNode = Nothing
        End Try
    End Sub




    ''' <summary>
    ''' Returns a comma-separated list of adjunctive names for the first household member only,
    ''' across every screen date in IncomeContacts. Errors go to the host form, and whatever was
    ''' built up to that point is still returned.
    ''' </summary>
    Public Function GetAdjunctiveEligibilityString() As String
        Dim ADJElegibilty As New StringBuilder
        Try
            LoadAdjunctiveEligibilties()
            LoadIncomeContactsANDAdjEligContactsCache()

            If Not mHouseholdMembers Is Nothing AndAlso Not mIncomeContacts Is Nothing AndAlso mHouseholdMembers.Count > 0 AndAlso mIncomeContacts.Count > 0 Then

                For Each incomeContact As IncomeContact In mIncomeContacts
                    For Each dsAdjEligItem As INCOMECONTACTADJUNCTIVEITEMRow In mAdjEligContactsDateAndStatewicid.GetList(incomeContact.ScreenDate, mHouseholdMembers(0).StateWicId)
                        ' Each name is preceded by ", ", and the leading two characters are
                        ' removed at the end; for example ", A, B" becomes "A, B".
                        ADJElegibilty.Append(CommaWithSpace)
                        ADJElegibilty.Append(mAdjunctiveEligibilty.GetAdjunctiveIDName(dsAdjEligItem.ADJUNCTIVEID))
                    Next
                Next
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
        If ADJElegibilty.Length > 0 Then
            ADJElegibilty.Remove(0, 2)
        End If
        Return ADJElegibilty.ToString()
    End Function

    ''' <summary>
    ''' Rebuilds the adjunctive name and type lookup from a fresh service call; errors are rethrown
    ''' to the caller.
    ''' </summary>
    Private Sub LoadAdjunctiveEligibilties()
        Try
            mAdjunctiveEligibilty = New AdjunctiveEligibility(GetAdjunctiveEligibility())
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Makes two service calls per household member: one for the member's income contacts and one
    ''' for the member's adjunctive rows across all dates. Both caches are cleared first, so the
    ''' caches reflect only the current household.
    ''' </summary>
    Private Sub LoadIncomeContactsANDAdjEligContactsCache()
        mIncomeContactsbyDateAndStatewicid.Clear()
        mAdjEligContactsDateAndStatewicid.Clear()

        For Each currentMember As Member In mHouseholdMembers
            Dim memberIncomeContacts As IncomeContacts = ServiceAgents.Instance.ParticipantServicesAgent.GetMemberIncomeContacts(currentMember.StateWicId)
            For Each incomeContact As IncomeContact In memberIncomeContacts
                mIncomeContactsbyDateAndStatewicid.Add(incomeContact.ScreenDate, incomeContact.StateWicId, incomeContact)
            Next

            ' Nothing is passed as the date, so the called method takes its "no date" branch and
            ' requests every screening.
            Dim adjEligContact As AdjunctiveEligibilityContact = LoadPreviousAdjEligContactsForHousehold(currentMember.StateWicId, Nothing)
            For Each adjEligContactRow As dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow In adjEligContact.DataSet.INCOMECONTACTADJUNCTIVEITEM
                mAdjEligContactsDateAndStatewicid.Add(adjEligContactRow.SCREENDATE, adjEligContactRow.STATEWICID, adjEligContactRow)
            Next
        Next

    End Sub

    ''' <summary>
    ''' AcceptChanges marks every returned row as unchanged before the data set is wrapped.
    ''' </summary>
    Private Function GetAdjunctiveEligibility() As dsAdjunctiveEligibility
        Dim adjEligibilityData As New dsAdjunctiveEligibility
        adjEligibilityData = ServiceAgents.Instance.ParticipantServicesAgent.GetAdjunctiveEligibility()
        adjEligibilityData.AcceptChanges()
        Return adjEligibilityData
    End Function

    ''' <summary>
    ''' It is called with a member's StateWicId. A ScreenDate equal to the default Date counts as no
    ''' date and sends Nothing to the service; any other date is passed on. Exceptions are rethrown.
    ''' </summary>
    Private Function LoadPreviousAdjEligContactsForHousehold(ByVal householdId As String, ByVal ScreenDate As Date) As AdjunctiveEligibilityContact
        Try
            Dim AdjEligContacts As New dsAdjEligibilityContact
            If ScreenDate = Nothing Then
                AdjEligContacts = ServiceAgents.Instance.ParticipantServicesAgent.GetAdjEligContactByHouseholdId(householdId, Nothing)
            Else
                AdjEligContacts = ServiceAgents.Instance.ParticipantServicesAgent.GetAdjEligContactByHouseholdId(householdId, ScreenDate)
            End If
            Dim AdjEligContact As New AdjunctiveEligibilityContact(AdjEligContacts)
            Return AdjEligContact

        Catch ex As Exception
            Throw ex

        End Try
    End Function

    ''' <summary>
    ''' Builds readable text for an income item from its frequency code's dictionary description,
    ''' filling whichever of the xx, yy and zz tokens the template uses.
    ''' </summary>
    Public Function LineItemDescription(ByVal incomeItem As IncomeItem) As String
        Dim description As String

        description = LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.FREQUENCY, incomeItem.FrequencyCode, False)

        'For more human readable format

        'If there is a value for the hours a week position, substitute it into the description.
        If description.IndexOf(ZZ) <> -1 Then
            description = description.Replace(XX, incomeItem.HoursPerWeek.ToString())
            description = description.Replace(ZZ, incomeItem.AccurateDuration.ToString())
            ' An amount of zero or less is written as the literal "0.00" with no currency symbol.
            If incomeItem.Amount > 0 Then
                description = description.Replace(YY, (incomeItem.Amount.ToString("C")))
            Else
                description = description.Replace(YY, ("0.00"))
            End If

            'otherwise substitue the amount for the x position and 
        ElseIf description.IndexOf(XX) <> -1 And description.IndexOf(YY) <> -1 Then
            description = description.Replace(YY, incomeItem.AccurateDuration.ToString())
            If incomeItem.Amount > 0 Then
                description = description.Replace(XX, (incomeItem.Amount.ToString("C")))
            Else
                description = description.Replace(XX, ("0.00"))
            End If
        ElseIf description.IndexOf(XX) <> -1 And description.IndexOf(YY) = -1 Then
            If incomeItem.Amount > 0 Then
                description = description.Replace(XX, (incomeItem.Amount.ToString("C")))
            Else
                description = description.Replace(XX, ("0.00"))
            End If
        End If

        'replacing the symbol $$ by $ to combat .net character formatting
        description = description.Replace("$$", "$")
        Return description
    End Function

    Public Event IncomeTV_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs)
    ''' <summary>
    ''' Passes the tree's AfterSelect straight to the host, which receives the same sender and node
    ''' arguments.
    ''' </summary>
    Public Sub tvPrevIncomeContacts_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvIncomeContacts.AfterSelect
        RaiseEvent IncomeTV_AfterSelect(sender, e)
    End Sub


    ''' <summary>
    ''' Rewrites only the first date node, which is the newest after a bind, from the current
    ''' contact's in-memory adjunctive data rather than from the service caches.
    ''' CurrentIncomeContact must be set, and mAdjunctiveEligibilty must already be loaded by a
    ''' bind.
    ''' </summary>
    Public Sub RefreshCurrentIncomeNode()
        If tvIncomeContacts.Nodes.Count = 0 Then
            Exit Sub
        End If
        With tvIncomeContacts.Nodes(0).Nodes(0)
            ' All children are dropped first, so individual and other-member lines are rebuilt
            ' from scratch on each refresh.
            .Nodes.Clear()
            Dim tvNode As New TreeNode
            Dim sb As New StringBuilder
            Dim sb2 As StringBuilder
            Dim member As New Member
            Dim tempString As String = String.Empty

            If Not mCurrentIncomeContact Is Nothing Then
                If Not mCurrentIncomeContact.OriginalScreenDate.ToString() = "1/1/0001 12:00:00 AM" Then
                    .Tag = mCurrentIncomeContact.OriginalScreenDate.ToString("MM/dd/yyyy") & " - " & mCurrentIncomeContact.StateWicId
                Else
                    .Tag = mCurrentIncomeContact.ScreenDate.ToString("MM/dd/yyyy") & " - " & mCurrentIncomeContact.StateWicId
                End If
            End If

            'for the non economic adjunctive eligibility information
            member = GetMember(mCurrentIncomeContact.StateWicId)
            If (member Is Nothing) Then member = ServiceAgents.Instance.ParticipantServicesAgent.GetMember(mCurrentIncomeContact.StateWicId)

            Dim adjEligContact As AdjunctiveEligibilityContact = mCurrentIncomeContact.MemberAdjEligibilityContact
            sb = New StringBuilder
            sb2 = New StringBuilder
            ' Keeps the text before any existing household segment; the "- 3" also removes the ";
            ' " that precedes it.
            If InStr(.Text, "HH Adjunctive Eligibility", CompareMethod.Binary) <> 0 Then
                tempString = .Text.Substring(0, InStr(.Text, "HH Adjunctive Eligibility", CompareMethod.Binary) - 3)
            Else
                tempString = .Text
            End If
            With sb
                For Each dsAdjEligItem As INCOMECONTACTADJUNCTIVEITEMRow In adjEligContact.DataSet.INCOMECONTACTADJUNCTIVEITEM
                    Dim strAdjunID As String = String.Empty
                    Dim adjunctiveIdType As String
                    strAdjunID = mAdjunctiveEligibilty.GetAdjunctiveIDName(dsAdjEligItem.ADJUNCTIVEID)
                    adjunctiveIdType = mAdjunctiveEligibilty.GetAdjunctiveIDType(dsAdjEligItem.ADJUNCTIVEID)
                    ' Unlike the bind, PROOFCODE is trimmed directly, with no null check first.
                    Dim proofCode As String = GetProofCode(adjunctiveIdType, dsAdjEligItem.PROOFCODE.Trim())

                    If dsAdjEligItem.INDIVIDUALONLY.Trim(" ") = "Y" Then 'Individual adjunctive eligibility
                        If (.Length = 0) Then
                            .Append(member.FirstName).Append(" ").Append(member.MiddleInitial).Append(" ").Append(member.LastName).Append(" Individual Adjunctive Eligibility: ")
                            .Append(strAdjunID).Append(" ").Append(ProofCodeSeperatorStart).Append(proofCode).Append(ProofCodeSeperatorEnd)
                        Else
                            .Append(CommaWithSpace).Append(strAdjunID).Append(" ").Append(ProofCodeSeperatorStart).Append(proofCode).Append(ProofCodeSeperatorEnd)
                        End If
                    Else 'Housheold adjunctive eligibility
                        If (sb2.Length = 0) Then
                            sb2.Append("HH Adjunctive Eligibility").Append(ColonWithSpace).Append(strAdjunID).Append(" ").Append(ProofCodeSeperatorStart).Append(proofCode).Append(ProofCodeSeperatorEnd)
                        Else
                            If InStr(sb2.ToString(), strAdjunID & " [" & proofCode & "]", CompareMethod.Binary) = 0 Then
                                sb2.Append(CommaWithSpace).Append(strAdjunID).Append(" ").Append(ProofCodeSeperatorStart).Append(proofCode).Append(ProofCodeSeperatorEnd)
                            End If
                        End If
                    End If
                Next
            End With
            ' The current member's individual line becomes a single child node when it has
            ' content.
            If Not adjEligContact Is Nothing And adjEligContact.DataSet.INCOMECONTACTADJUNCTIVEITEM.Count > 0 And sb.Length > 0 Then
                tvNode = New TreeNode(sb.ToString())
                tvNode.ImageIndex = 1
                tvNode.SelectedImageIndex = 1
                If Not .Nodes.Contains(tvNode) Then
                    .Nodes.Add(tvNode)
                End If

            End If

            ' With household items the segment is re-appended; without them, a trailing "; " left
            ' on the base text is trimmed. For example "X; " becomes "X".
            If Not adjEligContact Is Nothing And adjEligContact.DataSet.INCOMECONTACTADJUNCTIVEITEM.Count > 0 And sb2.Length > 0 Then
                If (sb2.Length > 0) Then .Text = tempString & SemiColonWithSpace & sb2.ToString()
            ElseIf tempString.Length > 0 AndAlso tempString.IndexOf(SemiColonWithSpace, tempString.Length - 2) <> -1 Then
                .Text = tempString.Substring(0, tempString.Length - 2)
            Else
                .Text = tempString
            End If


            'for the non economic adjunctive eligibility information


            Dim tempAdjEligContact As AdjunctiveEligibilityContact
            ' These rows cover other household members and are turned into one child node per
            ' member.
            tempAdjEligContact = mCurrentIncomeContact.OtherHouseholdAdjContact

            sb = New StringBuilder
            sb.Length = 0
            Dim ToCurrentMemID As String = String.Empty
            Dim FormMemID As String = String.Empty
            Dim addNode As Boolean = False
            If Not tempAdjEligContact Is Nothing Then
                ' Rows are grouped by runs of the same StateWicId: when the member changes, the
                ' text built so far is flushed as a node. A member whose rows are not adjacent
                ' therefore gets more than one node.
                For Each dsAdjEligContRow As INCOMECONTACTADJUNCTIVEITEMRow In tempAdjEligContact.DataSet.INCOMECONTACTADJUNCTIVEITEM
                    member = GetMember(dsAdjEligContRow.STATEWICID)
                    If (member Is Nothing) Then member = ServiceAgents.Instance.ParticipantServicesAgent.GetMember(dsAdjEligContRow.STATEWICID)

                    ' Rows belonging to the current member are skipped here because the lines
                    ' above already show them.
                    If member.StateWicId <> mCurrentIncomeContact.StateWicId Then
                        ToCurrentMemID = member.StateWicId
                        Dim strAdjunID2 As String = String.Empty
                        Dim adjunctiveIdType2 As String
                        strAdjunID2 = mAdjunctiveEligibilty.GetAdjunctiveIDName(dsAdjEligContRow.ADJUNCTIVEID)
                        adjunctiveIdType2 = mAdjunctiveEligibilty.GetAdjunctiveIDType(dsAdjEligContRow.ADJUNCTIVEID)
                        Dim proofCode2 As String = GetProofCode(adjunctiveIdType2, dsAdjEligContRow.PROOFCODE.Trim())
                        If (FormMemID <> ToCurrentMemID) AndAlso FormMemID <> String.Empty Then
                            addNode = True
                        End If
                        If addNode Then
                            If Not tempAdjEligContact Is Nothing And tempAdjEligContact.DataSet.INCOMECONTACTADJUNCTIVEITEM.Count > 0 And sb.Length > 0 Then
                                tvNode = New TreeNode(sb.ToString())
                                tvNode.ImageIndex = 1
                                tvNode.SelectedImageIndex = 1
                                If Not .Nodes.Contains(tvNode) Then
                                    .Nodes.Add(tvNode)
                                End If

                            End If
                            sb.Length = 0
                            addNode = False
                        End If
                        ' For other members only individual rows are shown; their household-level
                        ' rows add nothing.
                        If dsAdjEligContRow.INDIVIDUALONLY.Trim(" ") = "Y" Then 'Individual adjunctive eligibility
                            If (sb.Length = 0) Then
                                sb.Append(member.FirstName).Append(" ").Append(member.MiddleInitial).Append(" ").Append(member.LastName).Append(" Individual Adjunctive Eligibility: ")
                                sb.Append(strAdjunID2).Append(" ").Append(ProofCodeSeperatorStart).Append(proofCode2).Append(ProofCodeSeperatorEnd)
                            Else
                                sb.Append(CommaWithSpace).Append(strAdjunID2).Append(" ").Append(ProofCodeSeperatorStart).Append(proofCode2).Append(ProofCodeSeperatorEnd)
                            End If
                        End If
                        FormMemID = ToCurrentMemID
                    End If
                Next
            End If
            ' Flushes the last member's run, which no change of member triggered inside the loop.
            If Not tempAdjEligContact Is Nothing AndAlso tempAdjEligContact.DataSet.INCOMECONTACTADJUNCTIVEITEM.Count > 0 And sb.Length > 0 Then
                tvNode = New TreeNode(sb.ToString())
                tvNode.ImageIndex = 1
                tvNode.SelectedImageIndex = 1
                If Not .Nodes.Contains(tvNode) Then
                    .Nodes.Add(tvNode)
                End If
            End If

            If .Nodes.Count > 0 Then .Expand()

        End With
    End Sub

    ''' <summary>
    ''' Returns the first household member whose StateWicId matches, or Nothing when none matches;
    ''' it also returns Nothing when no household list is set, since it reaches the end without a
    ''' Return. Callers then fall back to the service.
    ''' </summary>
    Private Function GetMember(ByVal statewicid As String) As Member
        Dim memberFilters As New Filters
        memberFilters.Add(New Filter("StateWicId", OperatorType.Equal, statewicid), ComparerType.[And])

        If Not mHouseholdMembers Is Nothing AndAlso mHouseholdMembers.Count > 0 Then
            Dim matchedMembers As Members = mHouseholdMembers.Search(memberFilters)
            If Not matchedMembers Is Nothing AndAlso matchedMembers.Count > 0 Then Return matchedMembers(0)
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Chooses the dictionary category for the proof code from the adjunctive type: "1" through "4"
    ''' each map to their own category, and any other value, including empty, uses
    ''' CONTINUING_ELIGIBILITY.
    ''' </summary>
    Public Function GetProofCode(ByVal adjunctiveType As String, ByVal proofCode As String) As String
        Select Case adjunctiveType
            Case CStr(1)
                Return LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.REASONABLE_EVIDENCE_FOR_SSI_TANF_OR_FDPIR, proofCode, False)
            Case CStr(2)
                Return LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.REASONABLE_EVIDENCE_FOR_MEDICAID, proofCode, False)
            Case CStr(3)
                Return LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.VERY_LOW_INCOME_HEALTH_CARE_ASSISTANCE_FOR_MEMBERS_PROOF_CODES, proofCode, False)
            Case CStr(4)
                Return LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.CHIP, proofCode, False)
            Case Else
                Return LocalCache.Dictionary.GetListItemDescription(LocalCache.Dictionary.DictionaryCategoryEnum.CONTINUING_ELIGIBILITY, proofCode, False)
        End Select

    End Function

End Class
