' Fills the tvRiskFactors tree with the participant's certifications and, under each one, the risk
' factors recorded for it. When the base control asks for values, DisplayRiskFactors rebuilds the
' tree from scratch. It loads node images, derives sort values and the most recently started
' certification from mParticipant.CertRiskFactorListItems, and adds one node per eligible
' certification. Each certification's risk factor references come from the local reference cache.
' They are filtered by the certification's WIC status and intersected with the risk factors the
' participant services agent returns for that certification.
Imports WIC.Participant
Imports WIC.Common
Imports System.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms


Public Class ctlRiskFactors
    Inherits WIC.Windows.Participant.ctlParticipantControlBase

    Private Const ParentNodeHeader As String = "Previous Certifications/Risk Factors"
    Private Const HyphenWithSpace As String = " - "
    Private Const CodeOpenBracate As String = "( "
    Private Const CodeCloseBracate As String = " )"

    ''' <summary>
    ''' Runs DisplayRiskFactors each time the base class sets control values, so every call discards
    ''' and rebuilds the whole tree.
    ''' </summary>
    Protected Overrides Sub OnSetControlValues()
        DisplayRiskFactors()
    End Sub
    Private Sub DisplayRiskFactors()

        'Filter
        Dim RiskFactorFilters As New Filters
        ' CertId holds, as text, the id of the item with the latest StartDate. MaxStartDate starts
        ' at DateTime.MinValue, so the first item always replaces it.
        Dim CertId As String = "0"
        Dim MaxStartDate As DateTime = Nothing
        Dim txt As Text.StringBuilder
        Dim certNode As TreeNode
        Dim riskNode As TreeNode

        RiskFactorFilters.Add(New Filter("RiskFactorId", OperatorType.All, ""), ComparerType.Equal)

        Dim imageList1 As New ImageList
        Dim parentWicStatus As String

        Dim objResourceManager As New ResourceManager

        ' Any failure is passed to the parent form's handler and leaves the tree partly built.
        ' ParentForm must be a DRALENIA.BPDS.Windows.Forms.Form, or the cast in the handler
        ' throws.
        Try
            tvRiskFactors.Nodes.Clear()

            ' Image indices used below are 0 for the root node, 1 for certification nodes, and 3,
            ' 4 and 5 for risk factors by assignment method.
            imageList1.Images.Add(objResourceManager.GetImage(25D))
            imageList1.Images.Add(objResourceManager.GetImage(16D))
            imageList1.Images.Add(objResourceManager.GetImage(25D))
            imageList1.Images.Add(objResourceManager.GetImage(88D))
            imageList1.Images.Add(objResourceManager.GetImage(87D))
            imageList1.Images.Add(objResourceManager.GetImage(89D))

            ' The old list is disposed only after the tree points at the new one, so the tree
            ' never references a disposed list.
            Dim oldImageList As ImageList = tvRiskFactors.ImageList
            tvRiskFactors.ImageList = imageList1
            If oldImageList IsNot Nothing AndAlso oldImageList IsNot imageList1 Then oldImageList.Dispose()

            Dim parentNode As TreeNode = tvRiskFactors.Nodes.Add(ParentNodeHeader)

            tvRiskFactors.SelectedNode = tvRiskFactors.Nodes(0)
            tvRiskFactors.Nodes(0).ImageIndex = 0

            Dim rfl As WIC.Participant.CertRiskFactorlistItem

            If Not mParticipant.CertRiskFactorListItems Is Nothing Then
                For Each certItem As WIC.Participant.CertRiskFactorlistItem In mParticipant.CertRiskFactorListItems

                    'Sort for the cert items where effectivedate is not set or effectivedate and not the startdate. 
                    If certItem.EffectiveDate = DateTime.MinValue Or certItem.EffectiveDate = DateTime.MaxValue Or certItem.StartDate() >= certItem.EffectiveDate Then
                        certItem.SortValue = certItem.StartDate
                    Else
                        certItem.SortValue = certItem.EffectiveDate
                    End If

                    ' Because the test is >=, a tie on StartDate goes to the later item in list
                    ' order.
                    If certItem.StartDate >= MaxStartDate Then
                        CertId = CStr(certItem.CertificationId)
                        MaxStartDate = certItem.StartDate
                    End If

                    ' An unset effective date becomes DateTime.MaxValue, which later marks the
                    ' certification as an attempt rather than a dated period.
                    If DateTime.Compare(certItem.EffectiveDate, DateTime.MinValue) = 0 Then
                        certItem.EffectiveDate = DateTime.MaxValue
                    End If

                Next

                Dim auxCertDate As DateTime

                ' Compares each pair of neighbours in the current list order. When their sort
                ' values are equal, both have end dates and the first ends earlier, the second is
                ' pushed one day later. For example, two items sharing a sort value of day D, with
                ' the first ending before the second, leave the second at D plus one day. Pairs
                ' with an unset end date are left alone.
                For i As Integer = 0 To mParticipant.CertRiskFactorListItems.Count - 2
                    auxCertDate = mParticipant.CertRiskFactorListItems.Item(i).SortValue
                    If DateTime.Compare(auxCertDate, mParticipant.CertRiskFactorListItems.Item(i + 1).SortValue) = 0 Then
                        If DateTime.Compare(mParticipant.CertRiskFactorListItems.Item(i).EndDate, DateTime.MinValue) = 0 Or DateTime.Compare(mParticipant.CertRiskFactorListItems.Item(i + 1).EndDate, DateTime.MinValue) = 0 Then
                            Continue For
                        ElseIf DateTime.Compare(mParticipant.CertRiskFactorListItems.Item(i).EndDate, mParticipant.CertRiskFactorListItems.Item(i + 1).EndDate) < 0 Then
                            mParticipant.CertRiskFactorListItems.Item(i + 1).SortValue = DateAdd(DateInterval.Day, 1, mParticipant.CertRiskFactorListItems.Item(i + 1).SortValue)
                        End If
                    End If
                Next

                'Sort by CertificationId - Asc. Note: Sorting on a calculated field is not supported,
                'so if we sort by SortValues we will get out of sync in the for loop.
                mParticipant.CertRiskFactorListItems.Sort("CertificationId", SortDirection.Ascending)

                For Each rfl In mParticipant.CertRiskFactorListItems

                    ' One service call per list item fetches the certification only to test
                    ' IneligibleReasonCode, and items with any reason code get no node.
                    Dim c As WIC.Participant.Certification = ServiceAgents.Instance.ParticipantServicesAgent.GetCertification(rfl.CertificationId)

                    If c.IneligibleReasonCode = "" Then
                        Dim txt2 As Text.StringBuilder

                        ' Only effective dates moved to DateTime.MaxValue above reach this branch.
                        ' The certification with the latest StartDate is labelled current, and all
                        ' others are labelled incomplete.
                        If DateTime.Compare(rfl.EffectiveDate, #12/31/9999#) >= 0 Then
                            If rfl.CertificationId = CDbl(CertId) Then
                                certNode = New TreeNode("Current Certification Attempt")
                            Else
                                certNode = New TreeNode("Incomplete Certification Attempt")
                            End If
                        Else
                            ' log book format
                            Dim d As DateTime = rfl.EffectiveDate
                            ' A dated certification reads as its effective date, followed by " - "
                            ' and the end date when one is set, both in MM/dd/yyyy.
                            txt = New Text.StringBuilder(d.ToString("MM/dd/yyyy"))

                            If DateTime.Compare(rfl.EndDate, DateTime.MinValue) <> 0 Then
                                certNode = New TreeNode(txt.Append(HyphenWithSpace).Append(rfl.EndDate.ToString("MM/dd/yyyy")).ToString())
                            Else
                                certNode = New TreeNode(txt.ToString)
                            End If
                        End If

                        parentWicStatus = String.Empty

                        ' The WIC status comes from the matching entry in
                        ' mParticipant.Certifications. With no match it stays empty, which shows
                        ' [UNKNOWN] and loads references without a status filter.
                        For Each cert As WIC.Participant.Certification In mParticipant.Certifications
                            If cert.CertificationId = rfl.CertificationId Then
                                parentWicStatus = cert.WicStatusCode
                                Exit For
                            End If
                        Next

                        ' When the business rule is on, the status tag is appended after three
                        ' spaces; for example, a pregnant participant's node ends in "
                        ' [Pregnant]".
                        If LocalCache.BusinessRules.GetShowWICCatWithRiskFactors Then
                            Dim txtWICCat As String

                            Select Case parentWicStatus
                                Case Enums.WicStatusCode.Pregnant
                                    txtWICCat = "[Pregnant]"
                                Case Enums.WicStatusCode.BreastFeeding
                                    txtWICCat = "[Breastfeeding]"
                                Case Enums.WicStatusCode.NonBreastFeeding
                                    txtWICCat = "[Non-breastfeeding]"
                                Case Enums.WicStatusCode.Infant
                                    txtWICCat = "[Infant]"
                                Case Enums.WicStatusCode.Child
                                    txtWICCat = "[Child]"
                                Case Else
                                    txtWICCat = "[UNKNOWN]"
                            End Select


                            txt2 = New Text.StringBuilder(certNode.Text)
                            certNode.Text = txt2.Append("   ").Append(txtWICCat).ToString
                        End If

                        certNode.ImageIndex = 1
                        certNode.SelectedImageIndex = 1

                        parentNode.Nodes.Add(certNode)

                        txt = Nothing

                        ' Collapsing the root here is undone by the Expand call after the loop.
                        If rfl.RiskFactors.Count > 0 Then
                            tvRiskFactors.Nodes(0).Collapse()
                        End If


                        '************************************************************
                        '******   Gather Risk Factor Detailed Descriptions     ******
                        '************************************************************
                        With certNode

                            'Create a collection in which to place your risk factor
                            'references
                            'Retrieve the risk factor references from the LocalCache.
                            'This should be available at startup once you know the correct system.
                            'We need to the use the  risk factor mapping to set the filed mappings for
                            'the collection
                            Dim intsctRfRefs As WIC.Participant.RiskFactorReferences
                            Dim rfRefs As New WIC.Participant.RiskFactorReferences
                            Dim localRef As New LocalCache.LocalReferenceData
                            Dim rfFilters As New Filters

                            'Create a filter object and set the WicStatusCode for the
                            'risk factor items
                            If parentWicStatus <> String.Empty Then
                                ' With an empty status no filter is added, so GetData is asked for
                                ' references of every status.
                                rfFilters.Add(New Filter("WICStatus", OperatorType.All, parentWicStatus), ComparerType.Equal)
                            End If

                            localRef.GetData(LocalCache.LocalReferenceData.TableEnum.RiskFactorReference, WIC.Participant.Mapping.RiskFactorReferenceMapping.GetMappings, rfRefs, rfFilters, False)

                            'Get a RiskFactorReferences collection that holds all of the
                            'risk factor references that match this participant's risk factors
                            intsctRfRefs = rfRefs.GetIntersection(ServiceAgents.Instance.ParticipantServicesAgent.GetCertificationRiskFactors(rfl.CertificationId), True, True)

                            'Sort the collection based on the assignment method.
                            intsctRfRefs.Sort("AssignmentMethod", SortDirection.Descending)

                            Dim rfRef As WIC.Participant.RiskFactorReference

                            For Each rfRef In intsctRfRefs
                                txt = New Text.StringBuilder
                                ' Create a node to add to the certification's node
                                ' This node should be named by the risk factor's description

                                txt2 = txt.Append(rfRef.Description).Append(" ").Append(CodeOpenBracate).Append(rfRef.RiskFactorCode).Append(IIf(rfRef.IsHighRisk, "* ", "")).Append(CodeCloseBracate)

                                ' Labels read the description, a space, then the code in brackets,
                                ' with an asterisk for high-risk factors. For example, description
                                ' Desc and code 123 give "Desc ( 123*  )" when high risk and "Desc
                                ' ( 123 )" otherwise.
                                riskNode = New TreeNode(txt2.ToString)
                                txt2 = Nothing

                                ' S references get image 3, N references get image 4, and every
                                ' other assignment method gets image 5.
                                Select Case rfRef.AssignmentMethod
                                    Case "S"
                                        riskNode.ImageIndex = 3
                                        riskNode.SelectedImageIndex = 3
                                    Case "N"
                                        riskNode.ImageIndex = 4
                                        riskNode.SelectedImageIndex = 4

                                    Case Else
                                        riskNode.ImageIndex = 5
                                        riskNode.SelectedImageIndex = 5

                                End Select
                                .Nodes.Add(riskNode)

                                txt = Nothing
                                ' Expand to show
                                certNode.Expand()
                            Next
                        End With
                    End If

                Next
            End If

            rfl = Nothing
            parentNode = Nothing

            ' The root is expanded last, so all certification nodes are visible whatever
            ' collapsing happened in the loop.
            tvRiskFactors.Nodes(0).Expand()

            ' Everything worked ok.
            Exit Sub

        Catch ex As Exception
            ' An error occurred.  Report it to the user.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            Exit Sub
        Finally
            ' Clearing these locals only drops the references; the image list stays in use by the
            ' tree.
            imageList1 = Nothing
            objResourceManager = Nothing
            certNode = Nothing
            riskNode = Nothing
            txt = Nothing

        End Try

    End Sub

End Class
