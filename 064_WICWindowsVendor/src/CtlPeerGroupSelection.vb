Imports WIC.Windows
Imports WIC.WicAppObjects
Imports WIC.WicAppObjectsWindowsApp

Public Class ctlPeerGroupSelection
    Inherits AppWizUserControlBase

    Private mMatchingDS As New DataSet
    Private mLoadingPeerGroups As Boolean

    Private Sub ctlPeerGroupSelection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\" & "Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "23800")
    End Sub

    Protected Overrides Sub OnSetControlValues()
        MyBase.OnSetControlValues()

        Dim dictMatchPercent As New Collections.Specialized.NameValueCollection

        'get peer group matching percentage
        Dim service As New WIC.ServiceAgents.VendorServicesAgent
        mMatchingDS = service.GetPeerGroupMatchingPercentage(VendorInfo.Vendor)

        'Get the number of elements in the peer group matching dataset
        Dim maxVariableID As Object = mMatchingDS.Tables(1).Compute("Max(VariableID)", "")

        'pick maximum match percent from the matching percent table 
        'for each variable and display it as matching percent.
        Dim i As Integer
        Dim maxMatchPercent As Object
        Dim matchPercentTbl As DataTable
        If IsNumeric(maxVariableID) Then
            ' IDs with no rows are skipped, and IDs above 8 only add to the tally.
            For i = 1 To CInt(maxVariableID)
                matchPercentTbl = mMatchingDS.Tables(2)
                ' This filter stays on the table's shared DefaultView after the loop, and each
                ' pass replaces the previous one.
                matchPercentTbl.DefaultView.RowFilter = "VariableID = " & i
                If matchPercentTbl.DefaultView.Count > 0 Then
                    'Look up only total number with the max matching percent.
                    maxMatchPercent = matchPercentTbl.Compute("Max(MatchPercent)", matchPercentTbl.DefaultView.RowFilter)
                    ' When several rows tie at the maximum, only the first row in the view is
                    ' used.
                    matchPercentTbl.DefaultView.RowFilter &= " And MatchPercent = " & maxMatchPercent

                    'Put each match percent into a NameValueCollection.
                    'Each add's the number of vendors with the match percent.
                    'For example: 
                    'Add "5% match, Geographic area" in the collection if no matching geographic areas were found. 
                    'Add "5% match, Geographic area, 4 vendors, in the collection if 4 vendors matched at least 5%.
                    If IsNothing(dictMatchPercent.Item(matchPercentTbl.DefaultView.Item(0).Item(2))) Then
                        ' Values are stored as strings, so sums go through CDec. For example, a
                        ' group best in sales with 4 and in registers with 3 ends at 7.
                        dictMatchPercent.Add(matchPercentTbl.DefaultView.Item(0).Item(2), CDec(matchPercentTbl.DefaultView.Item(0).Item(5)))
                    Else
                        dictMatchPercent.Item(matchPercentTbl.DefaultView.Item(0).Item(2)) = _
                            CDec(dictMatchPercent.Item(matchPercentTbl.DefaultView.Item(0).Item(2))) + CDec(matchPercentTbl.DefaultView.Item(0).Item(5))
                    End If

                    Select Case i
                        Case 1
                            ' Math.Round on a Decimal rounds halves to even, so 12.5 shows as 12.
                            lblSales.Text = CStr(Math.Round(CDec(maxMatchPercent))) & "% match, " & matchPercentTbl.DefaultView.Item(0).Item(2)
                        Case 2
                            lblWICSales.Text = CStr(Math.Round(CDec(maxMatchPercent))) & "% match, " & matchPercentTbl.DefaultView.Item(0).Item(2)
                        Case 3
                            lblRegisters.Text = CStr(Math.Round(CDec(maxMatchPercent))) & "% match, " & matchPercentTbl.DefaultView.Item(0).Item(2)
                        Case 4
                            lblSquareFeet.Text = CStr(Math.Round(CDec(maxMatchPercent))) & "% match, " & matchPercentTbl.DefaultView.Item(0).Item(2)
                        Case 5
                            lblGeographicArea.Text = CStr(Math.Round(CDec(maxMatchPercent))) & "% match, " & matchPercentTbl.DefaultView.Item(0).Item(2)
                        Case 6
                            lblStoreType.Text = CStr(Math.Round(CDec(maxMatchPercent))) & "% match, " & matchPercentTbl.DefaultView.Item(0).Item(2)
                        Case 7
                            lblScanners.Text = CStr(Math.Round(CDec(maxMatchPercent))) & "% match, " & matchPercentTbl.DefaultView.Item(0).Item(2)
                        Case 8
                            lblAbove50Percent.Text = CStr(Math.Round(CDec(maxMatchPercent))) & "% match, " & matchPercentTbl.DefaultView.Item(0).Item(2)
                    End Select
                End If
                matchPercentTbl = Nothing
            Next
        End If

        'Determine suggested peer group from matching percent table.
        If dictMatchPercent.HasKeys Then
            Dim matchingCount As String = ""
            Dim maxMatchCount As Decimal = 0
            Dim j As Integer
            For j = 0 To dictMatchPercent.Count - 1
                ' Strict greater-than keeps the earliest group on a tie, and the empty check makes
                ' the first entry win even at zero.
                If matchingCount = "" OrElse CDec(dictMatchPercent.Item(j)) > maxMatchCount Then
                    matchingCount = dictMatchPercent.GetKey(j)
                    maxMatchCount = CDec(dictMatchPercent.Item(j))
                End If
            Next
            lblSuggestedPeerGroup.Text = matchingCount
        End If

        'Populate peer group combo.
        Me.cboPeerGroups.DisplayMember = "PeerGroupName"
        Me.cboPeerGroups.ValueMember = "PeerGroup"
        ' Binding the table selects its first row and raises SelectedIndexChanged; the handler
        ' ignores changes made while loading, so only the final selection reaches the vendor.
        mLoadingPeerGroups = True
        Me.cboPeerGroups.DataSource = mMatchingDS.Tables(0)
        ' FindString is a case-insensitive prefix match and returns -1 when nothing matches, as
        ' when no suggestion was made; -1 clears the selection and the change handler returns
        ' early.
        Me.cboPeerGroups.SelectedIndex = cboPeerGroups.FindString(Me.lblSuggestedPeerGroup.Text)
        mLoadingPeerGroups = False
        If Me.cboPeerGroups.SelectedIndex >= 0 Then cboPeerGroups_SelectedIndexChanged(Me.cboPeerGroups, EventArgs.Empty)

    End Sub

    Private Sub cboPeerGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPeerGroups.SelectedIndexChanged

        If mLoadingPeerGroups OrElse Me.cboPeerGroups.SelectedIndex < 0 Then Exit Sub

        ' The row index equals the combo index only because the combo is bound to this table in
        ' its stored order; column 2 holds the group's count.
        Me.lblVendorCount.Text = mMatchingDS.Tables(0).Rows(Me.cboPeerGroups.SelectedIndex).Item(2) & " Vendors"

        VendorInfo.Vendor.PeerGroupCode = CInt(Me.cboPeerGroups.SelectedValue)

    End Sub

End Class
