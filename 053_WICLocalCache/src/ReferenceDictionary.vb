' Supplies reference data to UI list controls. Each nested class holds code constants, loads rows
' from the local reference cache (LocalReferenceData.GetData) or from the Dictionary lists,
' narrows them with Filters or by removing items in place, and sorts them by SortValue. It then
' binds them to a ListControl through Common.Utilities.BindListControl. Companion GetDescription
' and GetSortValue functions turn a stored code back into its display text or sort order, and
' return an empty string or -1 when nothing matches. When the source has no rows, a Load method
' clears DataSource, DisplayMember and ValueMember together. All members are Shared and no state
' is kept between calls, so each call reloads its data unless the caller passes a preloaded list
' where a parameter allows it.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Configuration
Imports DRALENIA.BPDS.DataAccess.Utilities
Imports Wic.Common
Imports Wic.Common.Utilities

''' <summary>
''' Serves only as a MustInherit container with no members of its own, so callers reach the nested
''' classes as ReferenceDictionary.X.Load or ReferenceDictionary.X.GetDescription.
''' </summary>
Public MustInherit Class ReferenceDictionary


#Region " Public Subs and Functions "

    ''' <summary>
    ''' Contains all constants related to Wic Status
    ''' </summary>
    ''' <remarks></remarks>
    Public MustInherit Class WicStatus
        ''' <summary>
        ''' Single-letter status codes; BreastfeedingAmount.Load compares the passed status against
        ''' BreastFeeding and Infant to decide whether any amounts are shown.
        ''' </summary>
        Public Const Pregnant As String = "P"
        Public Const BreastFeeding As String = "B"
        Public Const Child As String = "C"
        Public Const Infant As String = "I"
        Public Const NonBreastFeeding As String = "N"

        ''' <summary>
        ''' Loads every status from the local cache, optionally keeps only the codes listed in
        ''' IncludeIDs, and binds Description as text and WicStatusCode as value. IncludeIDs is a
        ''' comma-separated list such as "I,C"; each part becomes its own Equal filter, and the
        ''' parts are not trimmed here.
        ''' </summary>
        Public Shared Sub Load(oListControl As ListControl, Optional IncludeIDs As String = Nothing)
            Dim oStatuses As New WicStatuses
            Dim oData As New LocalReferenceData
            oData.GetData(LocalReferenceData.TableEnum.WicStatus, Mapping.WicStatusMapping.GetMappings(), oStatuses, Nothing, False)
            If oStatuses IsNot Nothing AndAlso CType(oStatuses, ArrayList).Count > 0 Then
                ' The first row serves only as a typed instance for naming the display and value
                ' properties; its values play no part in the binding.
                Dim oItem As Wic.Common.WicStatus = oStatuses(0)
                Dim sDisplay As String = GetPropertyName(Function() oItem.Description)
                Dim sValue As String = GetPropertyName(Function() oItem.WicStatusCode)
                'Get the Wic Statuses.
                'Apply the filter if needed only to get the Infant and Child or Pregnant and Breast Feeding.
                If Not String.IsNullOrEmpty(IncludeIDs) Then
                    Dim oFilters As Filters
                    Dim indList As New List(Of String)
                    'Split the Include ids and add them into a filters collection
                    indList.AddRange(IncludeIDs.Split(","))
                    oFilters = New Filters
                    For i As Int32 = 0 To indList.Count - 1
                        ' OR_ on every filter makes the result a union of the listed codes, so
                        ' "P,B" keeps only the Pregnant and BreastFeeding rows.
                        oFilters.Add(New Filter(sValue, OperatorType.Equal, indList(i)), ComparerType.OR_)
                    Next
                    'Filter the Group based on the Filters
                    oStatuses = oStatuses.Search(oFilters)
                End If
                'Only bind if we have at least 1 record.
                If CType(oStatuses, ArrayList).Count > 0 Then Common.Utilities.BindListControl(oListControl, oStatuses, sDisplay, sValue)
            End If
            'reset binding
            If oStatuses Is Nothing OrElse CType(oStatuses, ArrayList).Count = 0 Then
                ' Reached when the cache returned nothing or the IncludeIDs filter removed every
                ' row; clearing all three properties leaves the control empty rather than holding
                ' an earlier binding.
                oListControl.DataSource = Nothing
                oListControl.DisplayMember = Nothing
                oListControl.ValueMember = Nothing
            End If
        End Sub
        ''' <summary>
        ''' Looks up one status code's description by reloading all statuses and searching for an
        ''' exact match. Returns an empty string when the code is empty or not found, and the first
        ''' match's description if several rows share the code.
        ''' </summary>
        Public Shared Function GetDescription(WicStatusCode As String) As String
            Dim ret As New String(String.Empty)
            If Not String.IsNullOrEmpty(WicStatusCode) Then
                'setup filters
                Dim oItem As New Wic.Common.WicStatus
                Dim oFilters As New Filters
                oFilters.Add(New Filter(GetPropertyName(Function() oItem.WicStatusCode), OperatorType.Equal, WicStatusCode), ComparerType.AND_)

                'perform search
                Dim oStatuses As New WicStatuses
                Dim oData As New LocalReferenceData
                oData.GetData(LocalReferenceData.TableEnum.WicStatus, Mapping.WicStatusMapping.GetMappings(), oStatuses, Nothing, False)
                oStatuses = oStatuses.Search(oFilters)
                If CType(oStatuses, ArrayList).Count > 0 Then
                    ret = oStatuses.Item(0).Description
                End If
            End If

            Return ret
        End Function
    End Class

    ''' <summary>
    ''' Contains all constants related to WIC Age Category.
    ''' </summary>
    ''' <remarks></remarks>
    Public MustInherit Class AgeCategory

        ''' <summary>
        ''' Adds AND filters for the active flag and the status code only when each applies, so with
        ''' activeAgeCatsOnly False and no status code every age category is bound. Rows are sorted
        ''' ascending by SortValue after filtering and bound with Description as text and
        ''' AgeCategoryId as value. The control is cleared only when the cache itself returns no
        ''' rows.
        ''' </summary>
        Public Shared Sub Load(oListControl As ListControl, wicStatusCode As String, Optional includeIDs As String = Nothing, Optional activeAgeCatsOnly As Boolean = False)
            Dim oItem As New Wic.Common.AgeCategory
            Dim oAges As New AgeCategories
            Dim oFilters As New Filters
            'only include active age categories if applicable
            If activeAgeCatsOnly Then
                oFilters.Add(New Filter(GetPropertyName(Function() oItem.IsActive), OperatorType.Equal, True), ComparerType.AND_)
            End If
            If Not String.IsNullOrEmpty(wicStatusCode) Then
                oFilters.Add(New Filter(GetPropertyName(Function() oItem.WicStatusCode), OperatorType.Equal, wicStatusCode), ComparerType.AND_)
            End If
            Dim oData As New LocalReferenceData
            oData.GetData(LocalReferenceData.TableEnum.AgeCategory, Mapping.AgeCategoryMapping.GetMappings(), oAges, Nothing, False)
            If oAges IsNot Nothing AndAlso CType(oAges, ArrayList).Count > 0 Then
                ' Search runs only when at least one filter was added; with none, the full loaded
                ' list is kept.
                If oFilters.Count > 0 Then
                    oAges = oAges.Search(oFilters)
                End If
                oAges.Sort(GetPropertyName(Function() oItem.SortValue), SortDirection.ASC)
                'Get the Description
                Dim sDisplay As String = GetPropertyName(Function() oItem.Description)
                'Get the External ID.
                Dim ValueID As String = GetPropertyName(Function() oItem.AgeCategoryId)

                Common.Utilities.BindListControl(oListControl, oAges, sDisplay, ValueID)
            Else
                oListControl.DataSource = Nothing
                oListControl.DisplayMember = Nothing
                oListControl.ValueMember = Nothing
            End If
        End Sub

        ''' <summary>
        ''' Returns the description of the age category matching both the status code and the ID,
        ''' optionally among active rows only. An empty status code returns an empty string without
        ''' loading. When several rows match, they are sorted by SortValue and the lowest one's
        ''' description is returned; no match also gives an empty string.
        ''' </summary>
        Public Shared Function GetDescription(wicStatusCode As String, ageCategoryID As String, Optional activeOnly As Boolean = False) As String
            Dim ret As String = String.Empty
            If Not String.IsNullOrEmpty(wicStatusCode) Then
                'setup filters
                Dim oItem As New Wic.Common.AgeCategory
                Dim oFilters As New Filters
                oFilters.Add(New Filter(GetPropertyName(Function() oItem.WicStatusCode), OperatorType.Equal, wicStatusCode), ComparerType.AND_)
                oFilters.Add(New Filter(GetPropertyName(Function() oItem.AgeCategoryId), OperatorType.Equal, ageCategoryID), ComparerType.AND_)
                If activeOnly Then
                    oFilters.Add(New Filter(GetPropertyName(Function() oItem.IsActive), OperatorType.Equal, True), ComparerType.AND_)
                End If

                'perform search
                Dim oAges As New AgeCategories
                Dim oData As New LocalReferenceData
                oData.GetData(LocalReferenceData.TableEnum.AgeCategory, Mapping.AgeCategoryMapping.GetMappings(), oAges, Nothing, False)
                oAges = oAges.Search(oFilters)
                If CType(oAges, ArrayList).Count > 0 Then
                    oAges.Sort(GetPropertyName(Function() oItem.SortValue), SortDirection.ASC)
                    ret = oAges.Item(0).Description
                End If
            End If
            Return ret
        End Function
        ''' <summary>
        ''' Returns the SortValue of the age category matching the status and ID, or -1 when the
        ''' status code is empty or nothing matches. Passing Items lets a caller that needs sort
        ''' values for many rows load the table once and reuse it; without it, each call reloads the
        ''' age categories.
        ''' </summary>
        Public Shared Function GetSortValue(WicStatusCode As String, AgeCategoryID As String, Optional Items As AgeCategories = Nothing) As Integer
            If Not String.IsNullOrEmpty(WicStatusCode) Then
                Dim oItem As New Wic.Common.AgeCategory
                Dim oFilters As New Filters
                oFilters.Add(New Filter(GetPropertyName(Function() oItem.WicStatusCode), OperatorType.Equal, WicStatusCode), ComparerType.AND_)
                oFilters.Add(New Filter(GetPropertyName(Function() oItem.AgeCategoryId), OperatorType.Equal, AgeCategoryID), ComparerType.AND_)

                If Items Is Nothing Then
                    Items = New AgeCategories
                    Dim oData As New LocalReferenceData
                    oData.GetData(LocalReferenceData.TableEnum.AgeCategory, Mapping.AgeCategoryMapping.GetMappings(), Items, Nothing, False)
                End If

                Dim obj As AgeCategories = Items.Search(oFilters)
                If obj IsNot Nothing AndAlso CType(obj, ArrayList).Count > 0 Then
                    ' The first match is taken as found, without sorting.
                    Return obj.Item(0).SortValue
                End If
            End If
            Return -1
        End Function
    End Class

    ''' <summary>
    ''' Contains all constants related to Breast feeding Amounts.
    ''' </summary>
    ''' <remarks></remarks>
    Public MustInherit Class BreastfeedingAmount
        ''' <summary>
        ''' Amount codes as stored in the dictionary ExternalID. NotApplicable and NonBreastFeeding
        ''' both equal "4", so a comparison against either constant matches the same item.
        ''' </summary>
        Public Const Fully As String = "1"
        Public Const PartiallyLessThanMax As String = "2"
        Public Const PartiallyLessThanHalf As String = "3"
        Public Const NotApplicable As String = "4"
        Public Const NonBreastFeeding As String = "4"
        Public Const PartiallyMoreThanMax As String = "5"

        ''' <summary>
        ''' Shows breastfeeding amounts only for the BreastFeeding and Infant statuses; any other
        ''' status, including an empty one, gets an empty list and the control is cleared. The
        ''' dictionary list is sorted by SortValue, then pruned in place before binding Description
        ''' as text and ExternalID as value.
        ''' </summary>
        Public Shared Sub Load(oListControl As ListControl, WicStatusCode As String, Optional IncludeIDs As String = Nothing)
            'get descriptions
            Dim oList As DictionaryListItems
            'load BF statuses
            If WicStatusCode = ReferenceDictionary.WicStatus.BreastFeeding OrElse WicStatusCode = ReferenceDictionary.WicStatus.Infant Then
                oList = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.dcBFAmountCode, True, True)
            Else 'don't load for non-BF statuses
                oList = New DictionaryListItems
            End If

            If oList IsNot Nothing AndAlso CType(oList, ArrayList).Count > 0 Then
                Dim oItem As DictionaryListItem = oList.Item(0)
                'sort
                oList.Sort(GetPropertyName(Function() oItem.SortValue), SortDirection.ASC)

                'Filter the list to only contain valid and active records
                Dim sIncludeIDs As String = String.Concat(String.Empty, IncludeIDs)

                'load into a list for easier access
                Dim IncludeList As List(Of String) = Common.Utilities.BuildStringList(sIncludeIDs.Split(","))

                If CType(oList, ArrayList).Count > 0 Then
                    ' Walks backward so that removing an item does not shift the indexes still to
                    ' be visited.
                    For index As Int32 = CType(oList, ArrayList).Count - 1 To 0 Step -1
                        oItem = oList.Item(index)

                        ' An item whose Active is not "Y" (case ignored) is dropped unless its
                        ' ExternalID is in IncludeIDs, so IncludeIDs "3" keeps an inactive "3".
                        ' The ElseIf removes "4" for the BreastFeeding status even when it is
                        ' listed, while for Infant it stays.
                        If String.Concat(String.Empty, oItem.Active).ToUpper <> "Y" AndAlso Not IncludeList.Contains(oItem.ExternalID) Then
                            CType(oList, ArrayList).Remove(oItem)
                        ElseIf WicStatusCode = ReferenceDictionary.WicStatus.BreastFeeding AndAlso oItem.ExternalID = ReferenceDictionary.BreastfeedingAmount.NotApplicable Then
                            'remove the breastfeeding option for M+CH Breastfeeding
                            CType(oList, ArrayList).Remove(oItem)
                        End If
                    Next
                End If

                ' oItem now holds the last item the loop visited; it is used only to name the
                ' Description and ExternalID properties.
                Dim sDisplay As String = GetPropertyName(Function() oItem.Description)
                Dim sValue As String = GetPropertyName(Function() oItem.ExternalID)

                Common.Utilities.BindListControl(oListControl, oList, sDisplay, sValue)
            Else
                oListControl.DataSource = Nothing
                oListControl.DisplayMember = Nothing
                oListControl.ValueMember = Nothing
            End If
        End Sub

        ''' <summary>
        ''' An empty or null code returns an empty string without a lookup; otherwise the dictionary
        ''' lookup for the amount category supplies the text.
        ''' </summary>
        Public Shared Function GetDescription(AmountBreastfeeding As String) As String
            Dim ret As New String(String.Empty)
            If Not String.IsNullOrEmpty(AmountBreastfeeding) Then
                ret = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.dcBFAmountCode, AmountBreastfeeding, True)
            End If
            Return ret
        End Function

        ''' <summary>
        ''' Scans the list linearly and returns the SortValue of the first item whose ExternalID
        ''' equals the code. Returns -1 when the code is empty, the list is empty, or nothing
        ''' matches. Passing Items avoids fetching the dictionary list on every call.
        ''' </summary>
        Public Shared Function GetSortValue(AmountBreastfeeding As String, Optional Items As DictionaryListItems = Nothing) As Integer
            Dim ItemDesc As New String(String.Empty)
            If Not String.IsNullOrEmpty(AmountBreastfeeding) Then
                If Items Is Nothing Then Items = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.dcBFAmountCode, True, True)
                If Items IsNot Nothing AndAlso CType(Items, ArrayList).Count > 0 Then
                    For index As Int32 = 0 To CType(Items, ArrayList).Count - 1
                        Dim oItem As DictionaryListItem = Items.Item(index)
                        If oItem.ExternalID = AmountBreastfeeding Then Return oItem.SortValue
                    Next
                End If
            End If
            Return -1
        End Function

    End Class

    ''' <summary>
    ''' Contains all constants related to Interview Type.
    ''' </summary>
    ''' <remarks></remarks>
    Public MustInherit Class InterviewType
        ''' <summary>
        ''' Interview type codes matched against dictionary ExternalID values.
        ''' </summary>
        Public Const StateNutritionAssessment As String = "STD1"
        Public Const LocalNutritionAssessment As String = "STD2"

        ''' <summary>
        ''' Binds every interview type from the dictionary, sorted by SortValue, with Description
        ''' shown and ExternalID as value; a missing or empty list clears the control. No status or
        ''' include filtering is applied.
        ''' </summary>
        Public Shared Sub Load(oListControl As ListControl)
            'get descriptions
            Dim oList As DictionaryListItems
            oList = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.dcInterviewType, True, False)
            If oList IsNot Nothing AndAlso CType(oList, ArrayList).Count > 0 Then
                Dim oItem As DictionaryListItem = oList.Item(0)
                'sort
                oList.Sort(GetPropertyName(Function() oItem.SortValue), SortDirection.ASC)

                Dim sDisplay As String = GetPropertyName(Function() oItem.Description)
                Dim sValue As String = GetPropertyName(Function() oItem.ExternalID)

                Common.Utilities.BindListControl(oListControl, oList, sDisplay, sValue)
            Else
                oListControl.DataSource = Nothing
                oListControl.DisplayMember = Nothing
                oListControl.ValueMember = Nothing
            End If
        End Sub

        ''' <summary>
        ''' Empty input returns an empty string; otherwise the dictionary lookup supplies the
        ''' description.
        ''' </summary>
        Public Shared Function GetDescription(InterviewType As String) As String
            Dim ret As New String(String.Empty)
            If Not String.IsNullOrEmpty(InterviewType) Then
                ret = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.dcInterviewType, InterviewType, True)
            End If
            Return ret
        End Function

    End Class

    ''' <summary>
    ''' Contains all constants related to Question Type.
    ''' </summary>
    ''' <remarks></remarks>
    Public MustInherit Class QuestionType
        ''' <summary>
        ''' MultipleChoice and TrueFalse are the values AnswerType.Load switches on to limit which
        ''' answer types appear.
        ''' </summary>
        Public Const MultipleChoice As String = "MC" 'actually multiple SELECT
        Public Const ShortAnswer As String = "SA"
        Public Const TrueFalse As String = "T/F"

        ''' <summary>
        ''' Follows the same load, sort and bind steps as InterviewType.Load, reading the
        ''' question-type dictionary category instead.
        ''' </summary>
        Public Shared Sub Load(oListControl As ListControl)
            'get descriptions
            Dim oList As DictionaryListItems
            oList = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.dcInterviewQuestionType, True, False)
            If oList IsNot Nothing AndAlso CType(oList, ArrayList).Count > 0 Then
                Dim oItem As DictionaryListItem = oList.Item(0)
                'sort
                oList.Sort(GetPropertyName(Function() oItem.SortValue), SortDirection.ASC)

                Dim sDisplay As String = GetPropertyName(Function() oItem.Description)
                Dim sValue As String = GetPropertyName(Function() oItem.ExternalID)

                Common.Utilities.BindListControl(oListControl, oList, sDisplay, sValue)
            Else
                oListControl.DataSource = Nothing
                oListControl.DisplayMember = Nothing
                oListControl.ValueMember = Nothing
            End If
        End Sub

        ''' <summary>
        ''' Empty input returns an empty string without a lookup.
        ''' </summary>
        Public Shared Function GetDescription(QuestionType As String) As String
            Dim ret As New String(String.Empty)
            If Not String.IsNullOrEmpty(QuestionType) Then
                ret = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.dcInterviewQuestionType, QuestionType, True)
            End If
            Return ret
        End Function

    End Class

    ''' <summary>
    ''' Contains all constants related to Answer Type.
    ''' </summary>
    ''' <remarks></remarks>
    Public MustInherit Class AnswerType
        ''' <summary>
        ''' TrueFalse has the same "T/F" text as QuestionType.TrueFalse, but the two live in
        ''' separate dictionary categories, one for answers and one for questions.
        ''' </summary>
        Public Const SingleResponse As String = "SR"
        Public Const MultipleResponse As String = "MR"
        Public Const TrueFalse As String = "T/F"
        Public Const YesNo As String = "Y/N"

        ''' <summary>
        ''' Loads all answer types and narrows them by question type. A multiple-choice question
        ''' offers SR and MR, and a true/false question offers T/F and Y/N. Any other type, such as
        ''' ShortAnswer or an empty one, adds no filter and so shows every answer type. The result
        ''' is sorted by SortValue and bound with Description and ExternalID.
        ''' </summary>
        Public Shared Sub Load(oListControl As ListControl, QuestionType As String)
            'setup
            Dim oItem As New DictionaryListItem
            Dim sColDescription As String = GetPropertyName(Function() oItem.Description)
            Dim sColExternalID As String = GetPropertyName(Function() oItem.ExternalID)

            'load from reference data
            Dim oList As DictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.dcInterviewAnswerType, True, False)
            'filter based on question type
            Dim oFilters As New Filters
            ' The filters are built before the list is checked and are applied only when the list
            ' has rows.
            If Not String.IsNullOrEmpty(QuestionType) Then
                Select Case QuestionType
                    ' Each pair is joined with OR so that either code passes.
                    Case ReferenceDictionary.QuestionType.MultipleChoice
                        'show single and multiple response
                        oFilters.Add(New Filter(sColExternalID, OperatorType.Equal, AnswerType.SingleResponse), ComparerType.OR_)
                        oFilters.Add(New Filter(sColExternalID, OperatorType.Equal, AnswerType.MultipleResponse), ComparerType.OR_)

                    Case ReferenceDictionary.QuestionType.TrueFalse
                        'show t/f and y/n
                        oFilters.Add(New Filter(sColExternalID, OperatorType.Equal, AnswerType.TrueFalse), ComparerType.OR_)
                        oFilters.Add(New Filter(sColExternalID, OperatorType.Equal, AnswerType.YesNo), ComparerType.OR_)
                End Select
            End If

            If oList IsNot Nothing AndAlso CType(oList, ArrayList).Count > 0 Then
                'filter
                If oFilters.Count > 0 Then
                    oList = oList.Search(oFilters)
                End If

                'sort
                oList.Sort(GetPropertyName(Function() oItem.SortValue), SortDirection.ASC)

                'bind
                Common.Utilities.BindListControl(oListControl, oList, sColDescription, sColExternalID)
            Else
                oListControl.DataSource = Nothing
                oListControl.DisplayMember = Nothing
                oListControl.ValueMember = Nothing
            End If
        End Sub

        ''' <summary>
        ''' Empty input returns an empty string without a lookup.
        ''' </summary>
        Public Shared Function GetDescription(AnswerType As String) As String
            Dim ret As New String(String.Empty)
            If Not String.IsNullOrEmpty(AnswerType) Then
                ret = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.dcInterviewAnswerType, AnswerType, True)
            End If
            Return ret
        End Function

    End Class

    ''' <summary>
    ''' Contains contants related to Agencies
    ''' </summary>
    ''' <remarks></remarks>
    Public MustInherit Class Agency

        ''' <summary>
        ''' Loads agencies from the local cache and binds Name as text and AgencyId as value. Unless
        ''' bIncludeHidden is True, the HIDDENAGENCY = "N" filter goes to GetData, so hidden
        ''' agencies are excluded during the load. AgencyIDs then limits the result in memory:
        ''' Nothing means no limit, while an empty list removes every agency and clears the control.
        ''' </summary>
        Public Shared Sub Load(oListControl As ListControl, Optional bIncludeHidden As Boolean = False, Optional AgencyIDs As List(Of String) = Nothing)
            Dim oItem As New Wic.Utilities.Agency
            Dim oAgencies As New Wic.Utilities.Agencies
            Dim sValue As String = GetPropertyName(Function() oItem.Name)
            Dim sKey As String = GetPropertyName(Function() oItem.AgencyId)
            Dim oFilters As New Filters

            If Not bIncludeHidden Then
                oFilters.Add(New Filter("HIDDENAGENCY", OperatorType.Equal, "N"), ComparerType.AND_)
            End If

            'load
            Dim oData As New LocalReferenceData
            oData.GetData(LocalReferenceData.TableEnum.Agency, Wic.Utilities.Mapping.AgencyMapping.GetMappings(), oAgencies, oFilters, False)

            'filter on ids list
            If oAgencies IsNot Nothing AndAlso AgencyIDs IsNot Nothing Then
                ' The backward loop keeps RemoveAt indexes valid; an agency stays only if its
                ' AgencyId is an exact member of AgencyIDs.
                For i As Int32 = CType(oAgencies, ArrayList).Count - 1 To 0 Step -1
                    If Not AgencyIDs.Contains(oAgencies(i).AgencyId) Then
                        CType(oAgencies, ArrayList).RemoveAt(i)
                    End If
                Next
            End If

            If oAgencies IsNot Nothing AndAlso CType(oAgencies, ArrayList).Count > 0 Then
                'bind
                Common.Utilities.BindListControl(oListControl, oAgencies, sValue, sKey)
            Else
                oListControl.DataSource = Nothing
                oListControl.DisplayMember = Nothing
                oListControl.ValueMember = Nothing
            End If
        End Sub

    End Class

    ''' <summary>
    ''' Contains contants related to Service Sites
    ''' </summary>
    ''' <remarks></remarks>
    Public MustInherit Class ServiceSite

        ''' <summary>
        ''' Loads service sites, restricted to one agency through an AgencyId filter at load time
        ''' when AgencyID is given, and binds them with ServiceSiteKey as value.
        ''' </summary>
        Public Shared Sub Load(oListControl As ListControl, Optional AgencyID As String = Nothing)
            Dim oItem As New Wic.Utilities.ServiceSite
            Dim oSites As New Wic.Utilities.ServiceSites
            Dim sValue As String = GetPropertyName(Function() oItem.ServiceSiteNameWithId)
            Dim sKey As String = GetPropertyName(Function() oItem.ServiceSiteKey)
            'setup the Filters
            Dim oFilters As New Filters
            If Not String.IsNullOrEmpty(AgencyID) Then
                oFilters.Add(New Filter("AgencyId", OperatorType.Equal, AgencyID), ComparerType.AND_)
            End If
            'load
            Dim oData As New LocalReferenceData

            oData.GetData(LocalReferenceData.TableEnum.ServiceSite, Wic.Utilities.Mapping.ServiceSiteMapping.GetMappings(), oSites, oFilters, False)
            If oSites IsNot Nothing AndAlso CType(oSites, ArrayList).Count > 0 Then
                ' Chooses the display member from the first site only. If its Name already begins
                ' with its ServiceSiteId and a space, Name is shown as is; otherwise
                ' ServiceSiteNameWithId is used. For example, ID "12" with Name "12 Main St"
                ' selects Name, while Name "Main St" keeps ServiceSiteNameWithId. The choice then
                ' applies to every site.
                If oSites.Item(0).Name.StartsWith(oSites.Item(0).ServiceSiteId & " ") Then
                    sValue = GetPropertyName(Function() oItem.Name)
                End If
                'bind
                Common.Utilities.BindListControl(oListControl, oSites, sValue, sKey)
            Else
                oListControl.DataSource = Nothing
                oListControl.DisplayMember = Nothing
                oListControl.ValueMember = Nothing
            End If
        End Sub

    End Class

    ''' <summary>
    ''' Contains contants related to Months
    ''' </summary>
    ''' <remarks></remarks>
    Public MustInherit Class Months
        ''' <summary>
        ''' Binds the month dictionary sorted by SortValue, with Description as text and ExternalID
        ''' as value. When IncludeIDs is given, only months whose ExternalID converts with CInt to a
        ''' number in the array are kept, so {1, 2, 3} keeps the items with IDs "1", "2" and "3".
        ''' </summary>
        Public Shared Sub Load(oListControl As ListControl, Optional IncludeIDs As Int32() = Nothing)
            Dim oItem As New DictionaryListItem
            Dim oMonths As DictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.dcMONTH, True, False)
            Dim sValue As String = GetPropertyName(Function() oItem.Description)
            Dim sKey As String = GetPropertyName(Function() oItem.ExternalID)
            If oMonths IsNot Nothing AndAlso CType(oMonths, ArrayList).Count > 0 Then
                oMonths.Sort(GetPropertyName(Function() oItem.SortValue), SortDirection.ASC)
                'Filter based on the Inline.
                If IncludeIDs IsNot Nothing Then
                    For i As Int32 = CType(oMonths, ArrayList).Count - 1 To 0 Step -1
                        oItem = oMonths(i)
                        ' CInt requires every ExternalID to be numeric whenever a filter is given;
                        ' Array.IndexOf returns -1 for a month not in the array.
                        If Array.IndexOf(IncludeIDs, CInt(oItem.ExternalID)) < 0 Then
                            CType(oMonths, ArrayList).RemoveAt(i)
                        End If
                    Next
                End If
                Common.Utilities.BindListControl(oListControl, oMonths, sValue, sKey)
            Else
                oListControl.DataSource = Nothing
                oListControl.DisplayMember = Nothing
                oListControl.ValueMember = Nothing
            End If

        End Sub
    End Class

    ''' <summary>
    ''' Contains contants related to Food Centers
    ''' </summary>
    ''' <remarks></remarks>
    Public MustInherit Class FoodCenters

        ''' <summary>
        ''' Binds clinic locations with LocationName as text and LocationId as value, optionally
        ''' limited by agency and by agency/clinic pairs. AgencyIDs is comma-separated, and
        ''' ServiceSiteIDs holds one "agency,clinic" entry per carriage-return-separated line. A
        ''' location must pass every list that was supplied.
        ''' </summary>
        Public Shared Sub Load(oListControl As ListControl, Optional AgencyIDs As String = Nothing, Optional ServiceSiteIDs As String = Nothing)
            'setup
            Dim oItem As New Wic.Security.Location
            Dim oLocations As New Wic.Security.Locations
            Dim sAll As New Wic.Security.Locations
            Dim sValue As String = GetPropertyName(Function() oItem.LocationName)
            Dim sKey As String = GetPropertyName(Function() oItem.LocationId)
            Dim oFilters As New Filters

            'load
            Dim oData As New LocalReferenceData
            ' All locations are loaded unfiltered, and the clinic filter is applied in memory
            ' afterward.
            oData.GetData(LocalReferenceData.TableEnum.AllLocations, Wic.Security.Mapping.LocationMapping.GetMappings(), sAll, Nothing, False)
            'filter out non-clinics
            oFilters.Add(New Filter("LocationIsClinic", OperatorType.Equal, True), ComparerType.AND_)
            oLocations = sAll.Search(oFilters)
            'clear search for next search
            oFilters = Nothing

            'Parse the agencyids and servicesiteids parameters
            Dim AgencyList As List(Of String) = Nothing
            If Not String.IsNullOrEmpty(AgencyIDs) Then
                'for AgencyIDs, determine all unique agencies
                AgencyList = New List(Of String)
                ' Blank parts and repeats are dropped, so "5,,5,7" yields {5, 7}.
                Dim arrManualAgencyIDs As String() = AgencyIDs.Split(",")
                For i As Int32 = 0 To arrManualAgencyIDs.Length - 1
                    If Not String.IsNullOrEmpty(arrManualAgencyIDs(i)) AndAlso Not AgencyList.Contains(arrManualAgencyIDs(i)) Then
                        AgencyList.Add(arrManualAgencyIDs(i))
                    End If
                Next
            End If

            Dim SiteList As List(Of String) = Nothing
            If Not String.IsNullOrEmpty(ServiceSiteIDs) Then
                'for ServiceSiteIDs, also determine all unique Agencies
                If AgencyList Is Nothing Then
                    AgencyList = New List(Of String)
                End If
                SiteList = New List(Of String)
                ' Entries are split on vbCr only. Each full entry, such as "10,3", goes into
                ' SiteList as is, and its part before the first comma is added to AgencyList, so
                ' the agency check does not reject the site's own agency.
                Dim arrManualSiteIDs As String() = ServiceSiteIDs.Split(vbCr)
                For i As Int32 = 0 To arrManualSiteIDs.Length - 1
                    If Not String.IsNullOrEmpty(arrManualSiteIDs(i)) Then
                        Dim strAgencyID As String = arrManualSiteIDs(i).Split(",")(0)
                        If Not String.IsNullOrEmpty(strAgencyID) AndAlso Not AgencyList.Contains(strAgencyID) Then
                            AgencyList.Add(strAgencyID)
                        End If
                        If Not SiteList.Contains(arrManualSiteIDs(i)) Then
                            SiteList.Add(arrManualSiteIDs(i))
                        End If
                    End If
                Next
            End If

            'Filter by AgencyIDs and/or ServiceSiteIDs parameters
            Dim bValid As Boolean
            'fix on 10/15/2013 so that can support more agencies than before
            Dim oFoodCenters As New Wic.Security.Locations
            ' Example: AgencyIDs "20" with ServiceSiteIDs "10,3" gives AgencyList {20, 10} and
            ' SiteList {"10,3"}. A clinic with agency 10 and clinic 3 passes both checks, while
            ' agency 20 with clinic 1 passes the agency check but fails the site check. Once any
            ' site is given, only listed sites can appear.
            For index As Int32 = 0 To CType(oLocations, ArrayList).Count - 1
                bValid = True
                oItem = oLocations.Item(index)
                If AgencyList IsNot Nothing AndAlso Not AgencyList.Contains(oItem.AgencyId) Then
                    bValid = False
                End If

                ' The key is rebuilt as AgencyId, comma, ClinicId to match the ServiceSiteIDs
                ' entry format exactly, with no trimming.
                If SiteList IsNot Nothing AndAlso Not SiteList.Contains(String.Concat(oItem.AgencyId, ",", oItem.ClinicId)) Then
                    bValid = False
                End If
                If bValid = True Then
                    CType(oFoodCenters, ArrayList).Add(oItem)
                End If
            Next

            If oFoodCenters IsNot Nothing AndAlso CType(oFoodCenters, ArrayList).Count > 0 Then
                'bind
                Common.Utilities.BindListControl(oListControl, oFoodCenters, sValue, sKey)
            Else
                oListControl.DataSource = Nothing
                oListControl.DisplayMember = Nothing
                oListControl.ValueMember = Nothing
            End If
        End Sub

    End Class

    ''' <summary>
    ''' Values are read from the ReferenceDictionary table under the USECODEREQUIRED category rather
    ''' than from the Dictionary lists, then converted into DictionaryListItems so they bind like
    ''' the other classes.
    ''' </summary>
    Public MustInherit Class UseCodeRequired

        ''' <summary>
        ''' Never also supplies the fallback description that GetDescription returns when the
        ''' requested code yields none.
        ''' </summary>
        Public Const Never As String = "NVR"
        Public Const DuringaCertificationAttempt As String = "CGS"
        Public Const Always As String = "AWS"

        ''' <summary>
        ''' Takes items from GetList. If ValueIDs is a non-empty comma-separated list, blank and
        ''' repeated parts are dropped and only items whose ExternalID appears in it are kept. Items
        ''' bind with the literal member names Description and ExternalID.
        ''' </summary>
        Public Shared Sub Load(oListControl As ListControl, Optional bIncludeHidden As Boolean = False, Optional ValueIDs As String = Nothing)
            Dim oDictionary As DictionaryListItems = GetList(bIncludeHidden)

            'parse ValueIDs
            Dim ValueIDsList As List(Of String) = Nothing
            If Not String.IsNullOrEmpty(ValueIDs) Then
                ValueIDsList = New List(Of String)
                Dim sArr As String() = ValueIDs.Split(",")
                For i As Int32 = 0 To sArr.Length - 1
                    If Not String.IsNullOrEmpty(sArr(i)) AndAlso Not ValueIDsList.Contains(sArr(i)) Then
                        ValueIDsList.Add(sArr(i))
                    End If
                Next
            End If

            'apply ValueIDs filter
            If oDictionary IsNot Nothing AndAlso ValueIDsList IsNot Nothing Then
                ' Walks backward so RemoveAt does not skip items; ValueIDs "NVR,AWS" leaves only
                ' those two.
                For i As Int32 = CType(oDictionary, ArrayList).Count - 1 To 0 Step -1
                    If Not ValueIDsList.Contains(oDictionary(i).ExternalID) Then
                        CType(oDictionary, ArrayList).RemoveAt(i)
                    End If
                Next
            End If

            If oDictionary IsNot Nothing AndAlso CType(oDictionary, ArrayList).Count > 0 Then
                'Bind
                Common.Utilities.BindListControl(oListControl, oDictionary, "Description", "ExternalID")
            Else
                oListControl.DataSource = Nothing
                oListControl.DisplayMember = Nothing
                oListControl.ValueMember = Nothing
            End If
        End Sub

        ''' <summary>
        ''' Loads the USECODEREQUIRED rows, sorts them by SortValue when there are at least two, and
        ''' copies each kept row into a DictionaryListItem, turning the Boolean flags into "Y" or
        ''' "N". With bIncludeHidden False only active, non-hidden rows are kept; with True every
        ''' row is kept, inactive ones included. No rows gives an empty list, not Nothing.
        ''' </summary>
        Public Shared Function GetList(Optional bIncludeHidden As Boolean = False) As DictionaryListItems
            Dim oFilters As New Filters
            Dim ret As New DictionaryListItems
            oFilters.Add(New Filter("Category", OperatorType.Equal, "USECODEREQUIRED"), ComparerType.AND_)
            Dim items As New Wic.Utilities.ReferenceDictionaryItems
            Dim oData As New LocalReferenceData
            oData.GetData(LocalReferenceData.TableEnum.ReferenceDictionary, Wic.Utilities.Mapping.ReferenceDictionaryItemMapping.GetMappings(), items, oFilters, False)
            If items IsNot Nothing Then
                If items.Count > 1 Then items.Sort("SortValue", SortDirection.ASC)
                For Each rdItem As Wic.Utilities.ReferenceDictionaryItem In items
                    If bIncludeHidden OrElse (rdItem.IsActive AndAlso Not rdItem.IsHidden) Then
                        Dim dlItem As New DictionaryListItem
                        dlItem.ExternalID = rdItem.ExternalId
                        dlItem.Description = rdItem.Description
                        dlItem.SortValue = rdItem.SortValue
                        dlItem.Active = If(rdItem.IsActive, "Y", "N")
                        dlItem.SystemDefined = If(rdItem.IsSystemDefined, "Y", "N")
                        dlItem.Hidden = If(rdItem.IsHidden, "Y", "N")
                        ret.Add(dlItem)
                    End If
                Next
            End If
            Return ret
        End Function

        ''' <summary>
        ''' Returns the description for UseCodeID from Items, or from GetList(True) so hidden and
        ''' inactive codes can still be described. The loop stops at the first match, so the Never
        ''' description is captured only if the Never item comes before the match or no match
        ''' exists. When the match has an empty description or none matches, that Never description,
        ''' possibly Nothing, is returned.
        ''' </summary>
        Public Shared Function GetDescription(UseCodeID As String, Optional Items As DictionaryListItems = Nothing) As String
            If Items Is Nothing Then Items = UseCodeRequired.GetList(True)
            Dim NeverDesc As String = Nothing
            Dim UseCodeDesc As String = Nothing
            For Each dlItem As DictionaryListItem In Items
                If dlItem.ExternalID = Never Then NeverDesc = dlItem.Description
                If dlItem.ExternalID = UseCodeID Then
                    UseCodeDesc = dlItem.Description
                    Exit For
                End If
            Next
            If Not String.IsNullOrEmpty(UseCodeDesc) Then Return UseCodeDesc
            Return NeverDesc
        End Function

    End Class

#End Region


End Class
