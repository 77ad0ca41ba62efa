' Fills a Windows Forms list control with risk factor references from the local reference cache,
' and turns the control's selection into a separated string of risk factor codes and back. Load
' reads the cached references, narrows them with the filters from GetSearchFilters and sorts them
' by code. It then binds them as key/value pairs whose Key is "code - description" and whose Value
' is the code. GetRiskFactorIDs and SetRiskFactorIDs act only on items of that pair type, so they
' need a control that Load has filled. Only ComboBox and ListBox are handled; other controls give
' an empty string or are left unchanged.
Imports System.Windows.Forms
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache
Imports WIC.Common
Imports WIC.Participant.Mapping

Public Class ReferenceDictionary

    Public MustInherit Class RiskFactorReference

        ''' <summary>
        ''' Builds Load's filters: exact matches on status, age category and both breastfeeding
        ''' amounts, plus exclusion of AssignmentMethod "S" unless bShowSystemAssignedRiskFactors is
        ''' True. An omitted DateTime equals DateTime.MinValue, which is how the branches below tell
        ''' which dates were given; with neither date, no date filter is added.
        ''' </summary>
        Private Shared Function GetSearchFilters(ByVal WicStatusCode As String, ByVal AgeCategoryID As String, Optional ByVal AmountBreastfeeding As String = Nothing, Optional ByVal AmountBreastfeeding2 As String = Nothing, Optional ByVal EffectiveDate As DateTime = Nothing _
             , Optional ByVal EndDate As DateTime = Nothing, Optional ByVal bShowSystemAssignedRiskFactors As Boolean = False) As Filters

            Dim oSearchFilters As New Filters()
            Dim oEffectiveDate As DateTime
            Dim oExpirationDate As DateTime
            Dim oRiskFactorRef As New Global.WIC.Participant.RiskFactorReference

            oSearchFilters.Add(New Filter(Common.Utilities.GetPropertyName(Function() oRiskFactorRef.WicStatusCode), OperatorType.Equal, WicStatusCode))
            oSearchFilters.Add(New Filter(Common.Utilities.GetPropertyName(Function() oRiskFactorRef.AgeCategoryCode), OperatorType.Equal, AgeCategoryID))
            oSearchFilters.Add(New Filter(Common.Utilities.GetPropertyName(Function() oRiskFactorRef.AmountBreastfeeding), OperatorType.Equal, AmountBreastfeeding))
            oSearchFilters.Add(New Filter(Common.Utilities.GetPropertyName(Function() oRiskFactorRef.AmountBreastfeeding2), OperatorType.Equal, AmountBreastfeeding2))
            If Not bShowSystemAssignedRiskFactors Then
                oSearchFilters.Add(New Filter(Common.Utilities.GetPropertyName(Function() oRiskFactorRef.AssignmentMethod), OperatorType.Not_equal, "S"))
            End If
            ' With both dates, a reference is kept when its own range overlaps the requested one,
            ' hence the crossed names: it must take effect on or before EndDate and expire on or
            ' after EffectiveDate. A request for days 10 to 20 keeps a reference valid on days 15
            ' to 40.
            If EffectiveDate <> Nothing And EndDate <> Nothing Then
                oEffectiveDate = EndDate
                oExpirationDate = EffectiveDate
                oSearchFilters.Add(New Filter(Common.Utilities.GetPropertyName(Function() oRiskFactorRef.EffectiveDate), OperatorType.Less_Than_or_Equal, oEffectiveDate))
                oSearchFilters.Add(New Filter(Common.Utilities.GetPropertyName(Function() oRiskFactorRef.ExpirationDate), OperatorType.Greater_Than_or_Equal, oExpirationDate))
            ElseIf EffectiveDate <> Nothing And EndDate = Nothing Then
                ' With only one of the dates, the reference must be in force on that single day:
                ' effective on or before it and expiring on or after it.
                oExpirationDate = EffectiveDate
                oSearchFilters.Add(New Filter(Common.Utilities.GetPropertyName(Function() oRiskFactorRef.EffectiveDate), OperatorType.Less_Than_or_Equal, oExpirationDate))
                oSearchFilters.Add(New Filter(Common.Utilities.GetPropertyName(Function() oRiskFactorRef.ExpirationDate), OperatorType.Greater_Than_or_Equal, oExpirationDate))
            ElseIf EffectiveDate = Nothing And EndDate <> Nothing Then
                oEffectiveDate = EndDate
                oSearchFilters.Add(New Filter(Common.Utilities.GetPropertyName(Function() oRiskFactorRef.EffectiveDate), OperatorType.Less_Than_or_Equal, oEffectiveDate))
                oSearchFilters.Add(New Filter(Common.Utilities.GetPropertyName(Function() oRiskFactorRef.ExpirationDate), OperatorType.Greater_Than_or_Equal, oEffectiveDate))
            End If

            Return oSearchFilters

        End Function

        ''' <summary>
        ''' A Nothing control makes this a no-op. Each call reloads from the cache and replaces the
        ''' binding; when no reference matches, the binding is removed so no earlier list stays
        ''' attached.
        ''' </summary>
        Public Shared Sub Load(ByVal oListControl As ListControl _
                                , ByVal WicStatusCode As String, ByVal AgeCategoryID As String _
                                , Optional ByVal AmountBreastfeeding As String = Nothing _
                                , Optional ByVal AmountBreastfeeding2 As String = Nothing _
                                , Optional ByVal EffectiveDate As DateTime = Nothing _
                                , Optional ByVal EndDate As DateTime = Nothing)


            If Not oListControl Is Nothing Then

                'DT-2964
                If String.IsNullOrEmpty(AmountBreastfeeding) Then AmountBreastfeeding = "4"
                ' Empty or missing breastfeeding amounts become "4" before filtering, so both
                ' amount filters always compare against a value rather than Nothing.
                If String.IsNullOrEmpty(AmountBreastfeeding2) Then AmountBreastfeeding2 = "4"

                'DT-2964
                Dim mRiskFactorRefs As New RiskFactorReferences
                Dim oLocalReferenceData As New LocalReferenceData
                ' The whole cached table is loaded; filtering and sorting happen afterwards in
                ' memory.
                oLocalReferenceData.GetData(LocalReferenceData.TableEnum.RiskFactorReference, RiskFactorReferenceMapping.GetMappings(), mRiskFactorRefs, Nothing, False)

                If Not mRiskFactorRefs Is Nothing AndAlso mRiskFactorRefs.Count > 0 Then

                    Dim oSearchFilters As Filters = GetSearchFilters(WicStatusCode, AgeCategoryID, AmountBreastfeeding, AmountBreastfeeding2, EffectiveDate, EndDate)
                    ' Search's result replaces the full list and must be a RiskFactorReferences
                    ' for the cast. The optional system-assigned flag is not passed, so entries
                    ' with AssignmentMethod "S" are always excluded here.
                    mRiskFactorRefs = DirectCast(mRiskFactorRefs.Search(oSearchFilters), RiskFactorReferences)
                    mRiskFactorRefs.Sort(Common.Utilities.GetPropertyName(Function() New Global.WIC.Participant.RiskFactorReference().RiskFactorCode), SortDirection.Ascending)
                End If

                If Not mRiskFactorRefs Is Nothing AndAlso mRiskFactorRefs.Count > 0 Then
                    ' Entries are de-duplicated on the display text. Two references with code
                    ' "101" and the same description give one item, while the same code with two
                    ' different descriptions gives two items whose Values are both "101".
                    Dim dctRiskFactors As New Dictionary(Of String, String)
                    For r As Integer = 0 To mRiskFactorRefs.Count - 1
                        Dim key As String = mRiskFactorRefs(r).RiskFactorCode + " - " + mRiskFactorRefs(r).Description
                        If Not dctRiskFactors.ContainsKey(key) Then
                            dctRiskFactors.Add(key, mRiskFactorRefs(r).RiskFactorCode)
                        End If
                    Next
                    Dim oRiskFactorRefCol As New Common.KeyValuePairCollection
                    For i As Integer = 0 To dctRiskFactors.Count - 1
                        Dim oRiskFactorRef As New Common.KeyValuePair
                        oRiskFactorRef.Key = dctRiskFactors.Keys(i)
                        oRiskFactorRef.Value = dctRiskFactors.Values(i)
                        oRiskFactorRefCol.Add(oRiskFactorRef)
                    Next

                    ' If the control has a public property named GroupMember (matched ignoring
                    ' case), it is set to "Value"; controls without one are left alone.
                    Dim oProperyInfo As Reflection.PropertyInfo = oListControl.GetType().GetProperty("GroupMember", Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.SetProperty)
                    If Not oProperyInfo Is Nothing Then
                        oProperyInfo.SetValue(oListControl, "Value", Nothing)
                    End If

                    ' With ValueMember empty, SelectedValue returns the bound KeyValuePair itself,
                    ' which is what GetRiskFactorIDs expects from a combo box.
                    oListControl.ValueMember = Nothing

                    oListControl.DisplayMember = "Key"

                    ' A new BindingContext gives this control its own currency manager, so its
                    ' position does not follow other controls bound to the same list.
                    oListControl.BindingContext = New BindingContext
                    oListControl.DataSource = oRiskFactorRefCol

                Else
                    Dim oProperyInfo As Reflection.PropertyInfo = oListControl.GetType().GetProperty("GroupMember", Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.SetProperty)
                    If Not oProperyInfo Is Nothing Then
                        oProperyInfo.SetValue(oListControl, Nothing, Nothing)
                    End If
                    oListControl.ValueMember = Nothing
                    oListControl.DisplayMember = Nothing
                    oListControl.DataSource = Nothing
                    oListControl.BindingContext = Nothing
                End If

            End If

        End Sub

        ''' <summary>
        ''' A ComboBox returns the code of its selected pair, or an empty string when the selection
        ''' is not a pair; Separator is not used there. A ListBox returns the distinct codes of its
        ''' selected pair items, sorted and joined by Separator, so selected codes "210", "101" and
        ''' "101" give "101,210".
        ''' </summary>
        Public Shared Function GetRiskFactorIDs(ByVal oListControl As ListControl, _
                                          Optional ByVal Separator As Char = ",") As String

            If TypeOf (oListControl) Is ComboBox Then
                If TypeOf oListControl.SelectedValue Is KeyValuePair Then
                    Return DirectCast(oListControl.SelectedValue, KeyValuePair).Value
                Else
                    Return String.Empty
                End If

            ElseIf TypeOf (oListControl) Is ListBox Then

                Dim oListBox As ListBox = DirectCast(oListControl, ListBox)

                Dim lstRiskFactorIDs As New List(Of String)
                Dim RiskFactorIDs As String = String.Empty
                For Each i As Integer In oListBox.SelectedIndices

                    If TypeOf oListBox.Items(i) Is KeyValuePair Then
                        Dim oKeyValuePair As KeyValuePair = oListBox.Items(i)
                        If Not lstRiskFactorIDs.Contains(oKeyValuePair.Value) Then lstRiskFactorIDs.Add(oKeyValuePair.Value)
                    End If
                Next
                If Not lstRiskFactorIDs Is Nothing AndAlso lstRiskFactorIDs.Count > 0 Then
                    ' The default string comparison orders codes as text, so "100" comes before
                    ' "99".
                    lstRiskFactorIDs.Sort()
                    For Each str As String In lstRiskFactorIDs
                        If RiskFactorIDs.Length > 0 Then RiskFactorIDs += Separator
                        RiskFactorIDs += str
                    Next
                End If


                Return RiskFactorIDs
            Else
                Return String.Empty
            End If

        End Function

        ''' <summary>
        ''' Codes are split on Separator and compared exactly with each item's Value, without
        ''' trimming: "101, 210" matches "101" but not "210". An empty or Nothing string leaves the
        ''' control just reset.
        ''' </summary>
        Public Shared Sub SetRiskFactorIDs(ByVal oListControl As ListControl, _
                                      ByVal RiskFactorIDs As String, _
                                      Optional ByVal Separator As Char = ",")

            If TypeOf (oListControl) Is ComboBox Then

                Common.Utilities.ResetComboBox(oListControl)

                If Not String.IsNullOrEmpty(RiskFactorIDs) Then
                    Dim lstRiskFactorIDs As List(Of String) = RiskFactorIDs.Split(Separator).ToList

                    If Not lstRiskFactorIDs Is Nothing AndAlso lstRiskFactorIDs.Count > 0 Then
                        ' A combo box holds one selection, so codes are tried in the order given
                        ' and the first one present is selected before returning. For "300,101"
                        ' with both present, 300 is chosen even if 101 comes earlier in the list.
                        For i As Integer = 0 To lstRiskFactorIDs.Count - 1
                            For j As Integer = 0 To DirectCast(oListControl, ComboBox).Items.Count - 1
                                Dim oItem As Object = DirectCast(oListControl, ComboBox).Items(j)
                                If TypeOf (oItem) Is Common.KeyValuePair Then
                                    If DirectCast(oItem, Common.KeyValuePair).Value = lstRiskFactorIDs(i) Then
                                        oListControl.SelectedIndex = j
                                        Exit Sub
                                    End If
                                End If
                            Next
                        Next
                    End If
                End If
            ElseIf TypeOf (oListControl) Is ListBox Then

                Common.Utilities.ResetListBox(oListControl)

                If Not String.IsNullOrEmpty(RiskFactorIDs) Then

                    Dim lstRiskFactorIDs As List(Of String) = RiskFactorIDs.Split(Separator).ToList
                    If Not lstRiskFactorIDs Is Nothing AndAlso lstRiskFactorIDs.Count > 0 Then

                        With DirectCast(oListControl, ListBox)
                            ' Items are walked from last to first, and every item whose Value is
                            ' among the codes is added to SelectedIndices. Items with an empty
                            ' Value are never selected.
                            For i As Integer = .Items.Count - 1 To 0 Step -1
                                If TypeOf (.Items(i)) Is Common.KeyValuePair Then
                                    Dim strKey As String = DirectCast(.Items(i), Common.KeyValuePair).Value
                                    If Not String.IsNullOrEmpty(strKey) Then
                                        If lstRiskFactorIDs.Contains(strKey) Then
                                            .SelectedIndices.Add(i)
                                        End If
                                    End If
                                End If
                            Next
                        End With

                    End If
                End If
            End If

        End Sub

    End Class

End Class
