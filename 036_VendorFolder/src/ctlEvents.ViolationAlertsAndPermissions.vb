' Part of the events tab control that deletes event-log entries, raises violation alerts, and
' checks permissions. Deleting the selected event-log tree node first calls the delete service,
' then reacts to the node's follow-up type, for example by reverting the vendor to Applicant and
' saving the shared mVendorInfo. CheckViolationAlert reads the vendor's violation data from the
' service layer and judges it against the sanction limit and each classification's occurrence
' rules. It logs new alerts through the alert service, hides superseded occurrence alerts, flags
' the counted violations, and shows the alert window once at the end. The remaining members toggle
' the Details and Add/Delete buttons and decide whether the current staff member may see or change
' events.
#Region "Imports"
Imports Ralrivel.Windows
Imports Ralrivel.Windows.Vendor
Imports Ralrivel.Windows.Vendor.Helper
Imports Ralrivel.ServiceAgents
Imports Ralrivel.Vendor
Imports System
Imports System.Text
Imports Ralrivel.Common
Imports Ralrivel.Windows.Common
Imports Ralrivel.LocalCache
Imports System.Threading

Imports VendorAlerts
Imports System.IO
Imports System.Xml.Serialization
Imports Ralrivel.Utilities
Imports DRALENIA.BPDS.DataAccess
#End Region

Partial Public Class ctlEvents
    Inherits WIC.Windows.Vendor.ctlTabBase


#Region "Class constants"
    ''' <summary>
    ''' Shared tab page names, one per event category plus the All and OtherActivities tabs.
    ''' </summary>
    Private Class Tab
        Public Shared All As String = "tbAll"
        Public Shared Application As String = "tbApplication"
        Public Shared Claims As String = "tbClaims"
        Public Shared Communications As String = "tbCommunications"
        Public Shared ComplianceInv As String = "tbComplianceInv"
        Public Shared Monitoring As String = "tbMonitoring"
        Public Shared Sanctions As String = "tbSanctions"
        Public Shared Training As String = "tbTraining"
        Public Shared OtherActivities As String = "tbOtherActivities"
    End Class
#End Region

#Region "Class member variables"
    ' local copy of the VendorInfo object

#End Region

#Region "Controls"
#End Region

#Region "Tree Delete Operations"

    ''' <summary>
    ''' Requires a selected node in tvEventLog, and any node that is not an Activity must have a
    ''' parent. Activity nodes are deleted with both flags True and parent id 0. A child of an
    ''' Activity passes False, True and the parent id. Any other node passes False, False and the
    ''' parent id.
    ''' </summary>
    Private Sub DeleteSelectedNodeFromDatabase()

        Select Case tvEventLog.SelectedNode.NodeInfo.TreeNodeType
            Case TreeNodeTypeEnum.Activity
                ServiceAgents.Instance.VendorServicesAgent.DeleteEventFollowup(tvEventLog.SelectedNode.NodeInfo.NodeId, True, True, 0)
                Exit Select

            Case Else
                If tvEventLog.SelectedNode.Parent.NodeInfo.TreeNodeType = TreeNodeTypeEnum.Activity Then
                    ServiceAgents.Instance.VendorServicesAgent.DeleteEventFollowup(tvEventLog.SelectedNode.NodeInfo.NodeId, False, True, tvEventLog.SelectedNode.Parent.NodeInfo.NodeId)
                Else
                    ServiceAgents.Instance.VendorServicesAgent.DeleteEventFollowup(tvEventLog.SelectedNode.NodeInfo.NodeId, False, False, tvEventLog.SelectedNode.Parent.NodeInfo.NodeId)
                End If

        End Select

        ' After the delete, the still-selected node's TypeId decides what else has to change on
        ' the vendor.
        Select Case tvEventLog.SelectedNode.NodeInfo.TypeId
            Case FollowupActivitiesTypeEnum.DropVendor
                VendorInfoHasChanged(Vendor.VendorInfoChangedEnum.DropVendor)

            ' These three follow-up types each move the vendor to Applicant, so deleting one of
            ' them puts the vendor back to Applicant.
            Case FollowupActivitiesTypeEnum.BeginApplication, FollowupActivitiesTypeEnum.CompleteforProvisionalEnrollment, FollowupActivitiesTypeEnum.CompleteforEnrollment ' Revert vendor status back to Applicant
                Dim VIO As String = String.Empty

                ' CompleteforEnrollment, BeginApplication and
                ' CompleteforProvisionalEnrollment all set Applicant.
                mVendorInfo.Vendor.CurrentStatus = VendorStatusEnum.Applicant

                '' Avoid sending object that is more than required as it exceeds the limitation imposed by the config file
                mVendorInfo.Vendor.AddressesAndContacts = Nothing
                ' These are cleared on the control's own mVendorInfo, not on a copy, so the
                ' collections stay empty until the service result replaces the object below.
                mVendorInfo.CorporateParent = Nothing
                mVendorInfo.VendorAgencies = Nothing
                mVendorInfo.VendorClinics = Nothing
                mVendorInfo.VendorEvents = Nothing
                mVendorInfo.VendorNotes = Nothing

                ' The trimmed vendor info is sent as XML, and the saved version comes back as XML.
                VIO = Utilities.FromObjectToXML(mVendorInfo)

                Dim result As String
                result = ServiceAgents.ServiceInstance.VendorServices.SaveVendorInfo(VIO)

                ' The local copy is replaced by whatever SaveVendorInfo returned, so later calls
                ' such as VendorInfoHasChanged use the saved state.
                mVendorInfo = CType(Utilities.FromXMLToObject(result, mVendorInfo.GetType), Vendor.VendorInfo)

                VendorInfoHasChanged(Vendor.VendorInfoChangedEnum.DelEventsActivities)

            ' The returned compliance buy record is removed only when the parent event's
            ' occurrence belongs to the vendor. It uses the same node id that was just deleted.
            Case FollowupActivitiesTypeEnum.ViolationforFirstOccurrence
                If tvEventLog.SelectedNode.Parent.NodeInfo.Occurence.Type = EventOccurenceTypeEnum.Vendor Then
                    ServiceAgents.ServiceInstance.VendorServices.DeleteReturnedComplianceBuyViolation(tvEventLog.SelectedNode.NodeInfo.NodeId)
                End If
        End Select

    End Sub
#End Region

#Region "Helper Methods"
    ''' <summary>
    ''' Lock only disables the Add Activity and Delete buttons; nothing here enables them again.
    ''' mVendorInfo must be set, because its vendor id goes with the change notification.
    ''' </summary>
    Private Sub VendorInfoHasChanged(ByVal VIC As Vendor.VendorInfoChangedEnum, Optional ByVal Lock As Boolean = False)

        If (Lock) Then
            btnAddActivity.Enabled = False
            btnDelete.Enabled = False
        End If

        Me.RaiseVendorInfoChanged(VIC, mVendorInfo.Vendor.VendorId)

    End Sub

    ''' <summary>
    ''' Returns True when any node at any depth has a TypeId equal to typeId. An empty tree reaches
    ''' End Function without a Return, so the Boolean default False comes back.
    ''' </summary>
    Private Function IsFollowupActivityExists(ByVal typeId As String) As Boolean

        Dim isApplicationWizardExists As Boolean = False

        If Me.tvEventLog.Nodes.Count > 0 Then
            'For each node in the tree, determine if it contains an Apply Wizard
            IsFollowupActivitiesExists(tvEventLog.Nodes, typeId, isApplicationWizardExists)
            Return isApplicationWizardExists
        End If

    End Function

    ''' <summary>
    ''' Searches depth-first and sets the ByRef flag on the first match it finds. The flag is never
    ''' reset, so a True found in a deeper call survives even though the outer loops keep going.
    ''' </summary>
    Private Sub IsFollowupActivitiesExists(ByVal RalrivelTreeNodeCollection As TreeNodeCollection, ByVal typeId As String, ByRef flag As Boolean)
        'This method iterates through tree, checks for apply wizard as leaf 
        For Each node As WicTreeNode In RalrivelTreeNodeCollection
            If IsApplicationWizardFound(node, typeId) Then
                flag = True
                Return
            End If
            ' In case of a follow up activity, check for apply wizard on next node as well.
            Dim nextNode As WicTreeNode = node.NextNode

            ' NextNode is the following sibling, or Nothing on the last node, so a match is tested
            ' one node ahead of the loop.
            If Not nextNode Is Nothing Then

                If IsApplicationWizardFound(nextNode, typeId) Then
                    flag = True
                    Return
                End If

            End If

            If node.Nodes.Count > 0 Then
                ' Reassigning the parameter does not change the running loop, because For Each
                ' took its collection once at the start.
                RalrivelTreeNodeCollection = node.Nodes
                IsFollowupActivitiesExists(RalrivelTreeNodeCollection, typeId, flag)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Compares the node's TypeId with the requested type id and nothing else.
    ''' </summary>
    Private Function IsApplicationWizardFound(ByVal RalrivelTreeNode As WicTreeNode, ByVal typeId As String) As Boolean
        If RalrivelTreeNode.NodeInfo.TypeId = typeId Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Checks the vendor's total sanction points first, then walks every violation classification.
    ''' An alert is logged only when its exact text is not already among the vendor's alerts.
    ''' Alert.Display is called at most once, after all classifications, and only if at least one
    ''' alert was logged.
    ''' </summary>
    Public Sub CheckViolationAlert()
        Dim mMessage As String
        Dim i As Int16
        Dim iflag As Boolean
        Dim mdsAlert As New dsViolationAlert
        Dim mViolationClassifications As dsViolationClassification
        Dim _violation As Violation
        Dim _occurredDate As Date = Nothing
        Dim _subsequentPeriod As Int16 = 0
        Dim _intResultXML As String
        Dim _intSanctionPoints As Int16
        Dim _intSanctionlimit As Int16
        Dim itotalSanctionPoint As Int16 = 0
        Dim strViolationReturnXML As String = String.Empty
        Dim _OccCount As Int16 = 0
        Dim _bln3OccFound As Boolean = False
        Dim _ViolationId As String = String.Empty
        Dim _blnOccFall As Boolean = False
        Dim _strComments As String
        Dim _blnAlertFlag As Boolean = False
        Dim _AlertMsgTotal As Boolean = False
        iflag = False
        _violation = New Violation
        Try
            Dim mStrviolation As String
            ' _intResultXML is reused: it holds this total first, then each classification's alert
            ' rows.
            _intResultXML = ServiceAgents.ServiceInstance.VendorServices.GetTotalViolations(mVendorInfo.Vendor.VendorId)

            Dim totalViolationSr As New StringReader(_intResultXML)
            mdsAlert.ReadXml(totalViolationSr)
            ' Check total sanction point
            If mdsAlert.dtViolationCount.Rows.Count > 0 Then
                ' Only the first row of the count table is read.
                Dim totalViolationrow As dsViolationAlert.dtViolationCountRow = CType(mdsAlert.dtViolationCount.Rows(0), dsViolationAlert.dtViolationCountRow)
                _intSanctionPoints = totalViolationrow.TotalSanctionPoints
                _intSanctionlimit = BusinessRules.GetVendorSanctionLimit()
                ' The test is strictly greater, so with a limit of 10, a total of 10 gives no
                ' alert and 11 does.
                If _intSanctionPoints > _intSanctionlimit Then
                    mMessage = "The total number of sanction points exceeds the sanction point limit " & _intSanctionlimit
                    ' The message ends with the limit, so the same total alert is not logged twice
                    ' while the limit stays the same.
                    If Not CheckPreviousTotalSanctionPointViolation(mVendorInfo.Vendor.VendorId, mMessage) Then
                        LogViolationAlert(mMessage)
                        _AlertMsgTotal = True
                    End If

                End If
            End If
            'Get Violation classification
            mViolationClassifications = GetViolationclassification()
            ' mdsAlert and the per-classification flags are reset on each pass, so rows and
            ' results from the previous classification do not leak into this one.
            For Each classificationRow As dsViolationClassification.dtViolationClassificationRow In mViolationClassifications.dtViolationClassification.Rows
                Dim Translator As New Translator
                mdsAlert.Clear()
                _blnAlertFlag = False
                mStrviolation = String.Empty
                Dim _strXML As String = String.Empty
                _bln3OccFound = False
                _intResultXML = ServiceAgents.ServiceInstance.VendorServices.GetViolationAlertbyClassification(mVendorInfo.Vendor.VendorId, classificationRow.violationClassification)
                Dim sr As New StringReader(_intResultXML)
                mdsAlert.ReadXml(sr)
                If mdsAlert.dtViolationAlert.Rows.Count > 0 Then
                    ' Only consider subsequent period, first and second vilaton amount for occurence count
                    Dim mdtAlertRow As dsViolationAlert.dtViolationAlertRow
                    ' The last row of the returned table is the reference violation, and its full
                    ' record is loaded to get its creation date.
                    mdtAlertRow = CType(mdsAlert.dtViolationAlert.Rows(mdsAlert.dtViolationAlert.Rows.Count - 1), dsViolationAlert.dtViolationAlertRow)
                    _strXML = ServiceAgents.ServiceInstance.VendorServices.GetViolation(CInt(mdtAlertRow.ViolationId.ToString))
                    Translator.fromXML(_strXML, _violation)
                    
                    ' Only a reference violation created today starts a pattern check; otherwise
                    ' this classification is skipped.
                    If _violation.CreateDate.ToString("MM/dd/yyyy") = Today Then
                        _occurredDate = CDate(mdtAlertRow.OCCURREDDATE)
                        _subsequentPeriod = CType(mdtAlertRow.SubsequentPeriod, Int16)
                        _bln3OccFound = True
                    Else
                        _bln3OccFound = False
                    End If
                End If
                If _bln3OccFound Then
                    _strComments = "A pattern of violations has been detected. "
                    Dim mAlertCommentRow As dsViolationAlert.dtViolationAlertRow

                    ' The loop below reassigns this row on every pass before any skip, so after
                    ' the loop it is again the last row. The fine and disqualification values used
                    ' below always come from that row.
                    mAlertCommentRow = CType(mdsAlert.dtViolationAlert.Rows(mdsAlert.dtViolationAlert.Rows.Count - 1), dsViolationAlert.dtViolationAlertRow)

                    _OccCount = 0
                    ' validate data within the subsequent period
                    For i = 0 To mdsAlert.dtViolationAlert.Rows.Count - 1
                        mAlertCommentRow = CType(mdsAlert.dtViolationAlert.Rows(i), dsViolationAlert.dtViolationAlertRow)
                        ' Rows outside the window before the reference date are skipped. With
                        ' SubsequentPeriod 6, a row more than six months older is skipped, while
                        ' one exactly six months older still counts because the test is strict.
                        ' The reference row always counts itself, so the count is at least 1.
                        If DateAdd(DateInterval.Month, -_subsequentPeriod, _occurredDate) > CDate(mAlertCommentRow.OCCURREDDATE) Then Continue For
                        _OccCount = _OccCount + 1
                        _blnAlertFlag = True
                        ' Builds a comma list of the counted violation ids, for example 12 then 15
                        ' gives "12,15".
                        If mStrviolation <> "" Then
                            mStrviolation = String.Concat(mStrviolation, ",", mAlertCommentRow.ViolationId.ToString)
                        Else
                            mStrviolation = mAlertCommentRow.ViolationId.ToString
                        End If
                        
                    Next


                    ' The count picks the message: 1 uses the first-occurrence fields, 2 the
                    ' second, and anything above 2 the third. A fine amount above zero wins over a
                    ' disqualification length; when both are zero, the message says no fine is
                    ' suggested. Only repeat occurrences get the pattern prefix.
                    Select Case _OccCount
                        Case 1
                            If CDbl(mAlertCommentRow.FirstOCCURRENCEFINEAMOUNT) > 0 Then
                                mMessage = "A fine is suggested for the first occurrence of a Class " & classificationRow.violationClassification & " violation."
                            ElseIf CDbl(mAlertCommentRow.FirstOCCURRENCEDISQLENGTH) > 0 Then
                                mMessage = "A disqualification period of " & mAlertCommentRow.FirstOCCURRENCEDISQLENGTH & " days is suggested for the first occurrence of a Class " & classificationRow.violationClassification & " violation."
                            Else
                                mMessage = "No fine is suggested for the first occurrence of a Class " & classificationRow.violationClassification & " violation."
                            End If
                        Case 2
                            If CDbl(mAlertCommentRow.SecondOCCURRENCEFINEAMOUNT) > 0 Then
                                mMessage = _strComments & "A fine is suggested for the second occurrence of a Class " & classificationRow.violationClassification & " violation."
                            ElseIf CDbl(mAlertCommentRow.SecondOCCURRENCEDISQLENGTH) > 0 Then
                                mMessage = _strComments & "A disqualification period of " & mAlertCommentRow.SecondOCCURRENCEDISQLENGTH & " days is suggested for the second occurrence of a Class " & classificationRow.violationClassification & " violation."
                            Else
                                mMessage = _strComments & "No fine is suggested for the second occurrence of a Class " & classificationRow.violationClassification & " violation."
                            End If
                        Case Is > 2
                            If CDbl(mAlertCommentRow.ThirdOCCURRENCEFINEAMOUNT) > 0 Then
                                mMessage = _strComments & "A fine is suggested for the third occurrence of a Class " & classificationRow.violationClassification & " violation."
                            ElseIf CDbl(mAlertCommentRow.ThirdOCCURRENCEDISQLENGTH) > 0 Then
                                mMessage = _strComments & "A disqualification period of " & mAlertCommentRow.ThirdOCCURRENCEDISQLENGTH & " days is suggested for the third occurrence of a Class " & classificationRow.violationClassification & " violation."
                            Else
                                mMessage = _strComments & "No fine is suggested for the third occurrence of a Class " & classificationRow.violationClassification & " violation."
                            End If
                    End Select
                    If _blnAlertFlag Then

                        ' Older occurrence alerts are hidden before the new one is added, so the
                        ' new alert is never among the rows being hidden. The counted violations
                        ' are then marked with flag "N".
                        If Not CheckPreviousTotalSanctionPointViolation(mVendorInfo.Vendor.VendorId, mMessage) Then

                            HidePreviousOccurenceAlerts(mVendorInfo.Vendor.VendorId, mMessage, classificationRow.violationClassification)
                            LogViolationAlert(mMessage)
                            UpdateViolationAlertFlag(mVendorInfo.Vendor.VendorId, mStrviolation, "N")
                            _AlertMsgTotal = True
                        End If
                    End If
                End If
            Next classificationRow
            ' Alert type 3 matches the type written by LogViolationAlert.
            If _AlertMsgTotal Then
                Alert.Display(mVendorInfo.Vendor.VendorId, mVendorInfo.Vendor.TradeName, mVendorInfo.Vendor.StampNumber, mVendorInfo.Vendor.CorporateParentId, 3)
            End If
        Catch ex As Exception
            ' Any failure stops the remaining classifications. Alerts already logged stay, but
            ' Display is not reached.
            HandleException(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Builds an alert of type 3, active today and not hidden, serialises it to XML, and posts it.
    ''' The id returned by AddAlert is not used.
    ''' </summary>
    Private Sub LogViolationAlert(ByVal vAlertMessage As String)
        Dim _intResult As Integer
        Try
            Dim adata As New Alert.Data(mVendorInfo.Vendor.VendorId)
            With adata
                .AlertType = 3
                .Description = vAlertMessage
                .VendorID = mVendorInfo.Vendor.VendorId
                .ActiveDate = CStr(Today)
                .IsHidden = "N"
            End With
            Dim mStrDetails As String
            mStrDetails = Serialize(adata)
            _intResult = ServiceAgents.ServiceInstance.VendorAlertService.AddAlert(mStrDetails)

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' CheckForException runs on the raw XML before parsing and is outside any Try here, so its
    ''' failures reach the caller's handler.
    ''' </summary>
    Private Function GetViolationclassification() As dsViolationClassification
        Dim strResultXML As String = ServiceAgents.ServiceInstance.VendorServices.GetViolationClassificationItems()
        Dim ds As New dsViolationClassification
        Dim translator As New DataSetTranslator()
        translator.CheckForException(strResultXML)
        Dim sr As New StringReader(strResultXML)
        ds.ReadXml(sr)
        Return ds
    End Function
    ''' <summary>
    ''' vViolationIds is the comma list built in CheckViolationAlert. The service result is kept but
    ''' not used.
    ''' </summary>
    Private Sub UpdateViolationAlertFlag(ByVal VvendorId As String, ByVal vViolationIds As String, ByVal vFlag As String)
        Dim strResult As String = String.Empty
        Try
            strResult = ServiceAgents.ServiceInstance.VendorServices.UpdateViolationForViolationAlertFlag(VvendorId, vViolationIds, vFlag)
        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Serialises using the object's runtime type, so the actual Alert.Data shape is written, not
    ''' Object.
    ''' </summary>
    Private Shared Function Serialize(ByVal obj As Object) As String
        Dim s As New XmlSerializer(obj.GetType)
        Using writer As New StringWriter
            s.Serialize(writer, obj)
            Return writer.GetStringBuilder.ToString
        End Using
    End Function
    ''' <summary>
    ''' Compares the description, ignoring case, with every stored alert of the vendor, hidden ones
    ''' included. Sorting does not change the outcome. Any failure returns False, which lets the
    ''' caller log the alert again.
    ''' </summary>
    Private Function CheckPreviousTotalSanctionPointViolation(ByVal VvendorId As String, ByVal vViolationDescription As String) As Boolean
        Dim blnFound As Boolean = False
        Try
            Dim ds As DataSet = ServiceAgents.ServiceInstance.VendorAlertService.GetAlertData(VvendorId)
            Dim dv As New DataView(ds.Tables(0))
            dv.Sort = "ActiveDate"
            For Each row As DataRowView In dv
                If StrComp(CStr(row("Description")), vViolationDescription, CompareMethod.Text) = 0 Then
                    blnFound = True : Exit For
                End If
            Next
        Catch ex As Exception
            blnFound = False
        End Try
        Return blnFound
    End Function
    ''' <summary>
    ''' The kind of occurrence is read from the new message text, with "second occurrence" tested
    ''' first. A first-occurrence message sets neither flag, so nothing is hidden. Rows are matched
    ''' to the classification through "CLASS x" ignoring case, but the occurrence phrases are
    ''' matched with case. Errors are swallowed, and the result is always True.
    ''' </summary>
    Private Function HidePreviousOccurenceAlerts(ByVal VvendorId As String, ByVal AlertMessage As String, ByVal classification As String) As Boolean
        Dim blnOcurrence As Boolean = False
        Dim blnThirdOcurrence As Boolean = False

        If AlertMessage.IndexOf("second occurrence") > -1 Then 'inserted mesage is the second occurrence, hide all  violations case
            blnOcurrence = True
        ElseIf AlertMessage.IndexOf("third occurrence") > -1 Then 'inserted mesage is the third occurrence, hide all second and earlier third occurrence violations case
            blnThirdOcurrence = True
        End If

        Try
            Dim ds As DataSet = ServiceAgents.ServiceInstance.VendorAlertService.GetAlertData(VvendorId)
            Dim dv As New DataView(ds.Tables(0))
            dv.Sort = "ActiveDate"
            For Each row As DataRowView In dv
                If row("Description").ToString.ToUpper().IndexOf("CLASS " + classification.ToUpper()) > -1 Then
                    If blnOcurrence Then 'inserted mesage is the second occurrence, hide all first occurrence violations case
                        If (row("Description").IndexOf("first occurrence") > -1) Then
                            row("IsHidden") = "Y"
                            ' IsHidden is set on the row before conversion, so the edited alert is
                            ' saved as hidden.
                            Alert.Edit(ConvertData(row), True)
                        End If
                    ElseIf blnThirdOcurrence Then 'inserted mesage is the third occurrence, hide all second and earlier third occurrence violations case
                        'second occurrence
                        If (row("Description").IndexOf("second occurrence") > -1) Then
                            row("IsHidden") = "Y"
                            Alert.Edit(ConvertData(row), True)
                        End If
                        'third occurrence
                        If (row("Description").IndexOf("third occurrence") > -1) Then
                            row("IsHidden") = "Y"
                            Alert.Edit(ConvertData(row), True)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Maps an alert data row onto Alert.Data for editing. A DBNull CorporateParentID becomes an
    ''' empty Nullable. Created and modified times that are not dates become Date.MinValue, and the
    ''' other columns are cast directly.
    ''' </summary>
    Private Function ConvertData(ByVal data As DataRowView) As Alert.Data
        Dim corporateParentId As New Nullable(Of Integer)

        If data("CorporateParentID") IsNot DBNull.Value Then
            corporateParentId = CType(data("CorporateParentID"), Integer)
        End If

        Dim aId As Integer = CType(data("VendorAlertID"), Integer)
        ' The Date value is implicitly converted back to a String, because Alert.Build takes the
        ' active date as text.
        Dim aDate As String = CType(data("ActiveDate"), Date)
        Dim aType As Integer = CType(data("AlertType"), Integer)
        Dim IsHidden As String = CType(data("IsHidden"), String)
        Dim Descrip As String = CType(data("Description"), String)
        Dim VendorID As String = CType(data("VendorID"), String)
        Dim CorporatePID As Nullable(Of Integer) = corporateParentId
        Dim CreateUserID As String = data("CreateUserID").ToString
        Dim CreateDttm As DateTime
        If Not IsDate(data("CreateDttm")) Then
            CreateDttm = Date.MinValue
        Else
            CreateDttm = CDate(data("CreateDttm"))
        End If
        Dim ModifyUserID As String = data("ModifyUserID").ToString
        Dim ModifyDttm As DateTime
        If Not IsDate(data("ModifyDttm")) Then
            ModifyDttm = Date.MinValue
        Else
            ModifyDttm = CDate(data("ModifyDttm"))
        End If
        Return Alert.Build(aId, aDate, aType, IsHidden, Descrip, VendorID, CorporatePID, CreateUserID, CreateDttm, ModifyUserID, ModifyDttm)
    End Function


#End Region

#Region "CtlEventsTab Events"

    ''' <summary>
    ''' One handler serves the row selection of all seven category tabs and stores the row for later
    ''' use. Details is enabled only when column 5 holds none of the three violation or warning type
    ''' values; with no row selected it is disabled.
    ''' </summary>
    Private Sub CtlEventsTabClaims_RowSelected(ByVal Currentrow As System.Windows.Forms.DataGridViewRow) Handles CtlEventsTabSanctions.RowSelected, CtlEventsTabTraining.RowSelected, CtlEventsTabMonitoring.RowSelected, CtlEventsTabCompliance.RowSelected, CtlEventsTabComm.RowSelected, CtlEventsTabClaims.RowSelected, CtlEventsTabOther.RowSelected
        Try
            ' Get the current row
            mCurrentGridRow = Currentrow

            If (Currentrow Is Nothing) Then
                'if no row is selected, disable the details button.
                btnDetails.Enabled = False
            Else
                If ((Currentrow.Cells(5).EditedFormattedValue <> EventsTypeEnum.Violation) And (Currentrow.Cells(5).EditedFormattedValue <> FollowupActivitiesTypeEnum.Violation) And (Currentrow.Cells(5).EditedFormattedValue <> FollowupActivitiesTypeEnum.Warning)) Then
                    btnDetails.Enabled = True
                Else
                    btnDetails.Enabled = False
                End If
            End If

        Catch ex As Exception
            HandleException(ex)
        End Try
    End Sub
#End Region

#Region "Boolean Checking for permission"
    ''' <summary>
    ''' Without read access to any event, the control hides itself and raises a business exception.
    ''' That exception is handled here, so the method still returns False.
    ''' </summary>
    Public Overrides Function CheckPreConditionsOK() As Boolean
        If Not Me.CanViewAnOccurence() Then
            If (Me.Visible) Then
                Me.Visible = False
            End If
            Dim msg As String = String.Format(ResourceManager.GetString(RALRIVELResourceKeyEnum.CheckPermissionOnTabErrorMessage), "at least one event or follow-up activity")
            Try
                Me.RaiseBusinessException(msg, Nothing)
            Catch ex As Exception
                HandleException(ex)
            End Try
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns True on the first role the staff member really holds that grants at least Read on
    ''' the VendorEvents feature group, and False when none does.
    ''' </summary>
    Public Function CanViewAnOccurence() As Boolean
        For Each role As WIC.Security.Role In [Shared].Security.ApplicationManager.CurrentStaffMember.Roles
            If [Shared].Security.ApplicationManager.CurrentStaffMember.IsInRole(role.Name) Then
                For Each fpli As WIC.Security.FeaturePermissionListItem In role.FeaturePermissionListItems
                    If CType(fpli, WIC.Security.FeaturePermissionListItem).FeatureGroup = CType(DashBoardFeatureGroupEnum.VendorEvents, String) AndAlso fpli.AccessLevel >= AccessLevelTypeEnum.Read Then
                        Return True
                    End If
                Next
            End If
        Next
        Return False
    End Function

    Private Function HasDeletePermission(ByVal Node As WicTreeNode) As Boolean
        ' Passes the parent form's title, or Nothing when the control is not on a form.
        Return CheckVendorEventPermissions.HasDeletePermission(Node, If(ParentForm Is Nothing, Nothing, ParentForm.Text))
    End Function

    Private Function HasReassignPermission(ByVal Node As WicTreeNode) As Boolean
        ' Uses the same form-title rule as HasDeletePermission.
        Return CheckVendorEventPermissions.HasReassignPermission(Node, If(ParentForm Is Nothing, Nothing, ParentForm.Text))
    End Function


#End Region

    
End Class
