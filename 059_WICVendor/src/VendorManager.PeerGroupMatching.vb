' Scores every vendor against each automated peer group's criteria and returns the scores as rows
' of a DataSet. One stored procedure call supplies the peer groups (table 0), their criteria
' (table 1) and an empty result table (table 2). For each group, GetPeerGroupMatchingPercentage
' turns criterion priorities into weights and then writes one result row per vendor and criterion.
' Numeric criteria are scored by PercentageMatch, and the other criteria score 100 or 0.
' Geographical areas and store types are loaded once and reused as lookup lists for every vendor.
Imports WIC.Data
Imports WIC.Common.Utilities
Imports WIC.Vqs.BusinessObjects
Imports WIC.Reporting
Imports System.Data.SqlClient
Imports WIC.Customer
Imports WIC.LocalCache
Imports WIC.SDNET
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.ClaimGeneration


Partial Public Class VendorManager
    Inherits WIC.Common.BusinessManagerBase

#Region "Private and Internal Routines"

    Private Function GetPeerGroupMatchingPercentage(ByRef Vendors As Vendors_App) As DataSet
        Dim Ds As New DataSet
        Dim dsCustomAreas As New dsVendorGeographicalAreas
        Dim StoreTypes As New StoreTypes
        Dim VendorDetails As Vendor_App
        Dim PeerGroupCriteria As String
        Dim NoOfRowsForAGroup As Integer
        Dim i, j As Integer
        Dim lstrAreaName, lstrStoreType As String
        Dim dawView As DataView
        Dim PeerGroupMatchList As List(Of MatchItem)
        Dim MaxPercentage, MinPercentage, PercentageDeduction As Decimal
        ' Table 2 must take six values in this order: vendor id, criterion column 0, peer group
        ' column 1, criterion type, score and weight.
        Ds = DBHelper.ExecuteDataSet("exec GetAutomatedPeerGroupCriteria")
        dsCustomAreas = GetVendorGeographicalAreas()
        StoreTypes = GetStoreTypes()
        ' The same view is refiltered for each peer group, so the weight list and the vendor loop
        ' below both index rows in one filtered order.
        dawView = Ds.Tables(1).DefaultView
        For i = 0 To Ds.Tables(0).Rows.Count - 1
            PeerGroupCriteria = "PeerGroup = " & Ds.Tables(0).Rows(i).Item(0)
            ' Only criteria with a positive priority are counted here, because only those share
            ' the 100 weight points.
            dawView.RowFilter = PeerGroupCriteria & " and Priority > 0"
            NoOfRowsForAGroup = dawView.Count
            dawView.RowFilter = PeerGroupCriteria

            If dawView.Count > 0 Then
                PeerGroupMatchList = New List(Of MatchItem)
                If dawView.Count = 1 Then
                    ' First of the criterias
                    'There's only one criterion for the peer group
                    'Use the weight value that has been configured.
                    If NoOfRowsForAGroup = 1 Then
                        ' The first argument comes from the priority column and the second is the
                        ' weight, so a single prioritized criterion carries the whole weight.
                        PeerGroupMatchList.Add(New MatchItem(1, 100))
                    Else
                        PeerGroupMatchList.Add(New MatchItem(0, 0))
                    End If
                Else
                    'Use the adjusted weight value, based on the priority number
                    If NoOfRowsForAGroup > 1 Then
                        ' Weights spread 5 points either side of an even share and step down by
                        ' priority. For example, with three prioritized rows the even share is
                        ' 33.33, the range is 28.33 to 38.33 and each step is 5, so priorities 1,
                        ' 2 and 3 get 38.33, 33.33 and 28.33. When priorities run from 1 to N the
                        ' weights add up to 100.
                        MinPercentage = 100 / NoOfRowsForAGroup - 5
                        MaxPercentage = 100 / NoOfRowsForAGroup + 5
                        PercentageDeduction = (MaxPercentage - MinPercentage) / (NoOfRowsForAGroup - 1)
                    Else
                        ' Several rows but at most one prioritized row: that row gets 100, since
                        ' the deduction is zero.
                        MaxPercentage = 100
                        PercentageDeduction = 0
                    End If
                    For j = 0 To dawView.Count - 1
                        If dawView.Item(j).Item(2) > 0 Then
                            PeerGroupMatchList.Add(New MatchItem(dawView.Item(j).Item(2), MaxPercentage - (dawView.Item(j).Item(2) - 1) * PercentageDeduction))
                        Else
                            ' A placeholder is still added so the list index keeps matching the
                            ' view row index j.
                            PeerGroupMatchList.Add(New MatchItem(0, 0))
                        End If
                    Next
                End If

                For Each VendorDetails In Vendors
                    For j = 0 To dawView.Count - 1
                        If PeerGroupMatchList(j).Priority > 0 Then
                            ' Codes 1 to 4 test vendor numbers against the row's minimum (column
                            ' 3) and maximum (column 4). Codes 5 to 8 compare against the text in
                            ' column 5. Any other code adds no row for that vendor and criterion.
                            Select Case CInt(dawView.Item(j).Item(1))
                                Case 1
                                    Ds.Tables(2).Rows.Add(New Object() {VendorDetails.VendorId, dawView.Item(j).Item(0), Ds.Tables(0).Rows(i).Item(1), dawView.Item(j).Item(1), PercentageMatch(VendorDetails.AnnualFoodSalesAmount, dawView.Item(j).Item(3), dawView.Item(j).Item(4)), PeerGroupMatchList(j).Weight})
                                Case 2
                                    Ds.Tables(2).Rows.Add(New Object() {VendorDetails.VendorId, dawView.Item(j).Item(0), Ds.Tables(0).Rows(i).Item(1), dawView.Item(j).Item(1), PercentageMatch(VendorDetails.AnnualWicFoodSales, dawView.Item(j).Item(3), dawView.Item(j).Item(4)), PeerGroupMatchList(j).Weight})
                                Case 3
                                    Ds.Tables(2).Rows.Add(New Object() {VendorDetails.VendorId, dawView.Item(j).Item(0), Ds.Tables(0).Rows(i).Item(1), dawView.Item(j).Item(1), PercentageMatch(VendorDetails.CheckoutRegisters, dawView.Item(j).Item(3), dawView.Item(j).Item(4)), PeerGroupMatchList(j).Weight})
                                Case 4
                                    Ds.Tables(2).Rows.Add(New Object() {VendorDetails.VendorId, dawView.Item(j).Item(0), Ds.Tables(0).Rows(i).Item(1), dawView.Item(j).Item(1), PercentageMatch(VendorDetails.SquareFootage, dawView.Item(j).Item(3), dawView.Item(j).Item(4)), PeerGroupMatchList(j).Weight})
                                Case 5
                                    ' Reset for each vendor so a name found for the previous
                                    ' vendor is not compared again. The lookup matches on AreaId
                                    ' and stops at the first match.
                                    lstrAreaName = ""
                                    For Each areaName As dsVendorGeographicalAreas.CustomAreasRow In dsCustomAreas.CustomAreas
                                        If areaName.AREAID = VendorDetails.AreaId Then
                                            lstrAreaName = areaName.NAME
                                            Exit For
                                        End If
                                    Next
                                    If lstrAreaName = dawView.Item(j).Item(5) Then
                                        Ds.Tables(2).Rows.Add(New Object() {VendorDetails.VendorId, dawView.Item(j).Item(0), Ds.Tables(0).Rows(i).Item(1), dawView.Item(j).Item(1), 100, PeerGroupMatchList(j).Weight})
                                    Else
                                        Ds.Tables(2).Rows.Add(New Object() {VendorDetails.VendorId, dawView.Item(j).Item(0), Ds.Tables(0).Rows(i).Item(1), dawView.Item(j).Item(1), 0, PeerGroupMatchList(j).Weight})
                                    End If
                                Case 6
                                    ' Reset for each vendor, like the area name. The vendor's
                                    ' store type id is translated into its description before the
                                    ' comparison.
                                    lstrStoreType = ""
                                    For Each StoreType As StoreType In StoreTypes
                                        If StoreType.StoreTypeId = VendorDetails.StoreTypeId Then
                                            lstrStoreType = StoreType.Description
                                            Exit For
                                        End If
                                    Next
                                    If lstrStoreType = dawView.Item(j).Item(5) Then
                                        Ds.Tables(2).Rows.Add(New Object() {VendorDetails.VendorId, dawView.Item(j).Item(0), Ds.Tables(0).Rows(i).Item(1), dawView.Item(j).Item(1), 100, PeerGroupMatchList(j).Weight})
                                    Else
                                        Ds.Tables(2).Rows.Add(New Object() {VendorDetails.VendorId, dawView.Item(j).Item(0), Ds.Tables(0).Rows(i).Item(1), dawView.Item(j).Item(1), 0, PeerGroupMatchList(j).Weight})
                                    End If
                                Case 7
                                    ' Any column 5 value other than "Y" means the criterion
                                    ' expects no electronic scanners.
                                    If VendorDetails.HasElectronicScanners = IIf(dawView.Item(j).Item(5) = "Y", True, False) Then
                                        Ds.Tables(2).Rows.Add(New Object() {VendorDetails.VendorId, dawView.Item(j).Item(0), Ds.Tables(0).Rows(i).Item(1), dawView.Item(j).Item(1), 100, PeerGroupMatchList(j).Weight})
                                    Else
                                        Ds.Tables(2).Rows.Add(New Object() {VendorDetails.VendorId, dawView.Item(j).Item(0), Ds.Tables(0).Rows(i).Item(1), dawView.Item(j).Item(1), 0, PeerGroupMatchList(j).Weight})
                                    End If
                                Case 8
                                    ' Same Y test as code 7, applied to the Above50Percent flag.
                                    If VendorDetails.Above50Percent = IIf(dawView.Item(j).Item(5) = "Y", True, False) Then
                                        Ds.Tables(2).Rows.Add(New Object() {VendorDetails.VendorId, dawView.Item(j).Item(0), Ds.Tables(0).Rows(i).Item(1), dawView.Item(j).Item(1), 100, PeerGroupMatchList(j).Weight})
                                    Else
                                        Ds.Tables(2).Rows.Add(New Object() {VendorDetails.VendorId, dawView.Item(j).Item(0), Ds.Tables(0).Rows(i).Item(1), dawView.Item(j).Item(1), 0, PeerGroupMatchList(j).Weight})
                                    End If
                            End Select
                        Else
                            ' Unprioritized criteria still get a result row, with a score of 0 and
                            ' a weight of 0.
                            Ds.Tables(2).Rows.Add(New Object() {VendorDetails.VendorId, dawView.Item(j).Item(0), Ds.Tables(0).Rows(i).Item(1), dawView.Item(j).Item(1), 0, PeerGroupMatchList(j).Weight})
                        End If
                    Next
                Next
            End If
        Next
        dawView = Nothing
        ' The added result rows are marked Unchanged, so the returned DataSet carries no pending
        ' inserts.
        Ds.AcceptChanges()
        Return Ds
    End Function

    ''' <summary>
    ''' Scores a value on a triangle that peaks at 100 at the midpoint of Min and Max. The score
    ''' falls linearly toward the ends and is 0 outside the range or when Min is greater than Max.
    ''' For example, with Min 100 and Max 300 the midpoint is 200: a value of 200 scores 100, 150
    ''' scores 75 and 100 scores 50.
    ''' </summary>
    Private Function PercentageMatch(ByVal Value As Decimal, ByVal Min As Decimal, ByVal Max As Decimal) As Decimal
        Dim Avg As Decimal
        If Min > Max Then
            Return 0
        End If
        If Value < Min Then
            Return 0
        End If
        If Value > Max Then
            Return 0
        End If
        Avg = (Min + Max) / 2
        ' A zero midpoint would divide by zero below, so only an exact 0 counts as a full match.
        If Avg = 0 Then
            If Value = 0 Then
                Return 100
            Else
                Return 0
            End If
        Else

            ' The linear formula would give 0 when both Min and Value are 0. Instead, this gives a
            ' small positive score that shrinks as the range widens: with Max 10 the midpoint is 5
            ' and the score is 100 / 6, about 16.67.
            If Min = 0 AndAlso Value = 0 Then
                ' Special case here
                Return 100 / (Avg + 1)
            Else
                Return ((Avg - System.Math.Abs(Value - Avg)) / (Avg)) * 100
            End If

        End If
    End Function

#End Region

End Class
