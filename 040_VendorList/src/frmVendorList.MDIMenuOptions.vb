' Menu handlers for the vendor list window, each opening a separate maintenance or lookup screen
' as a modal dialog. Most handlers first check the current staff member's permission for one
' feature and show a supervisor-contact message if it is missing. Otherwise they build the dialog,
' set its mode or inputs, show it, and dispose it, with any exception routed to the form's
' HandleException. The vendor-specific actions read the row under dgVendorList's current cell from
' the grid's VendorListItems data source. The resource manager supplies icons and message
' templates, and several handlers reset the cursor in a Finally block. A nested grid subclass
' carries a column-resize flag.
Imports System.IO
Imports System.Text
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports WIC.Common
Imports WIC.Security
Imports WIC.Windows.Common
Imports WIC.Windows.Vendor
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Shared.Security
Imports WIC.Vendor


Partial Public Class frmVendorList
    Inherits DRALENIA.BPDS.Windows.Forms.Form



#Region " Designer generated Code "

#End Region

#Region "MDI Menu options "

    ''' <summary>
    ''' Opens the high-risk vendor criteria screen centred on the screen, but only for staff holding
    ''' Update access to the HiRiskVendors feature.
    ''' </summary>
    Private Sub mnu_File_Criteria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
Handles mnu_File_Criteria.Click
        ' Staff without Update access never construct the dialog; they get the exclamation message
        ' in the Else branch instead.
        If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.HiRiskVendors) Then
            Try
                Dim oCriteria As New frmHiRisk_Critera("") 'currently there is no alert (same screen was used in alert management)

                oCriteria.StartPosition = FormStartPosition.CenterScreen

                ' This block only runs after the Update check above has passed, so the outer
                ' Select takes its True case and the criteria screen opens in Modify mode.
                Select Case CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.HiRiskVendors)

                    Case True
                        oCriteria.Mode = FormModeTypeEnum.Modify

                    Case False
                        Select Case CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, WIC.Security.FeatureTypeEnum.HiRiskVendors)
                            Case True
                                oCriteria.Mode = FormModeTypeEnum.[ReadOnly]
                            Case False
                                oCriteria.Mode = FormModeTypeEnum.Add
                        End Select

                End Select

                ' ShowDialog blocks until the user closes the criteria screen, so Dispose runs
                ' only after that.
                oCriteria.ShowDialog()
                ' A form shown with ShowDialog is hidden rather than disposed when it closes, so
                ' it must be disposed here to release its window handle.
                oCriteria.Dispose()

            Catch ex As Exception
                ' Any failure while building or showing the dialog is reported through the form's
                ' shared handler, using this window's caption as the title.
                Me.HandleException(ex, Me.Text)
            Finally
                ' The Finally block puts the cursor back to the default whether the dialog opened,
                ' closed normally or failed.
                Me.Cursor = System.Windows.Forms.Cursors.Default

            End Try
        Else
            MsgBox("You do not have sufficient permission to view High Risk Criteria. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
        End If

    End Sub


    ''' <summary>
    ''' Same flow as the criteria handler, but for the high-risk analysis screen. It is gated on
    ''' Update access to HiRiskVendors and opens in Modify mode once that check passes.
    ''' </summary>
    Private Sub mnu_File_Analysis_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
Handles mnu_File_Analysis.Click
        If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.HiRiskVendors) Then
            Try
                Dim oHiRisk_Analysis As New frmHiRisk_Analysis
                oHiRisk_Analysis.StartPosition = FormStartPosition.CenterScreen
                ' This code is reached only with Update permission, so the True case applies and
                ' the mode becomes Modify.
                Select Case CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.HiRiskVendors)

                    Case True
                        oHiRisk_Analysis.Mode = FormModeTypeEnum.Modify

                    Case False
                        Select Case CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, WIC.Security.FeatureTypeEnum.HiRiskVendors)
                            Case True
                                oHiRisk_Analysis.Mode = FormModeTypeEnum.[ReadOnly]
                            Case False
                                oHiRisk_Analysis.Mode = FormModeTypeEnum.Add
                        End Select

                End Select
                ' The analysis screen is shown modally, then disposed after the user closes it.
                oHiRisk_Analysis.ShowDialog()
                oHiRisk_Analysis.Dispose()
            Catch ex As Exception
                Me.HandleException(ex, Me.Text)
            Finally
                Me.Cursor = System.Windows.Forms.Cursors.Default
            End Try
        Else
            MsgBox("You do not have sufficient permission to view High Risk Analysis. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Opens alert management for the vendor in the grid's current row. It needs a bound list with
    ''' at least one row, a non-blank vendor id and one of Read, Update or Create access to
    ''' VendorAlert.
    ''' </summary>
    Private Sub miManageAlerts_Click(sender As Object, e As EventArgs) Handles miManageAlerts.Click
        Try

            ' With no data source bound, the user is asked to select a vendor; this goes through
            ' RaiseBusinessException rather than a message box.
            If Not dgVendorList.DataSource Is Nothing Then
                ' DirectCast requires the grid's data source to be exactly a VendorListItems; any
                ' other type throws InvalidCastException, which the Catch reports.
                Dim oVendorListItems As VendorListItems = DirectCast(dgVendorList.DataSource, VendorListItems)
                ' An empty list is bound but skipped silently, so no message appears when the grid
                ' has zero rows.
                If oVendorListItems.Count > 0 Then
                    ' CurrentCell.RowNumber indexes straight into the bound list, so it assumes
                    ' the grid rows and list order are the same. All four values are read from
                    ' that one row.
                    Dim oVendorId As String = oVendorListItems.Item(dgVendorList.CurrentCell.RowNumber).VendorId
                    Dim sStampNumber As String = oVendorListItems.Item(dgVendorList.CurrentCell.RowNumber).TradeName
                    Dim sTradeName As String = oVendorListItems.Item(dgVendorList.CurrentCell.RowNumber).StampNumber
                    Dim nCorporateParentId As Integer = oVendorListItems.Item(dgVendorList.CurrentCell.RowNumber).CorporateParentId


                    ' Trim treats a vendor id made only of spaces as no selection; a Nothing id
                    ' would throw here and go to the Catch.
                    If oVendorId.Trim.Length > 0 Then

                        ' Or evaluates all three permission checks. Holding any one of Read,
                        ' Update or Create is enough to open the alert manager.
                        If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, WIC.Security.FeatureTypeEnum.VendorAlert) Or CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.VendorAlert) Or CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, WIC.Security.FeatureTypeEnum.VendorAlert) Then
                            VendorAlerts.Alert.Manage(oVendorId, sStampNumber, sTradeName, nCorporateParentId)

                        ElseIf (CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Remove, WIC.Security.FeatureTypeEnum.VendorAlert)) Then
                            ' A user whose only VendorAlert right is Remove gets the "view"
                            ' wording; a user with none of the four rights falls through to the
                            ' "add" wording below.
                            Me.RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.File, "You do not have sufficient permission to view Alerts. Please contact your supervisor.", "", "")

                        Else
                            Me.RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.File, "You do not have sufficient permission to add Alerts. Please contact your supervisor.", "", "")
                        End If
                    Else
                        ' The row exists but its vendor id is blank, so the same "select a vendor"
                        ' message is raised as for an unbound grid.
                        Me.RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.File, "Please select a vendor for which to manage alerts.", "", "")
                    End If
                End If
            Else
                Me.RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.File, "Please select a vendor for which to manage alerts.", "", "")
            End If


        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the compliance-buy sub-management screen in its Investigator mode for staff with
    ''' Update access to ComplianceBuys. It has no Try block, so an exception here propagates out of
    ''' the handler.
    ''' </summary>
    Private Sub miComplianceParticipants_Click(sender As Object, e As EventArgs) Handles miComplianceParticipants.Click

        If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.ComplianceBuys) Then

            Dim oForm As New frmComplianceBuySubManagement
            ' ManagementMode must be set before ShowDialog so the screen loads the matching kind
            ' of records when it opens.
            oForm.ManagementMode = frmComplianceBuySubManagement.SubManagementMode.Investigator
            oForm.ShowDialog()
            oForm.Dispose()
        Else
            MsgBox("You do not have sufficient permission to Manage Compliance Buys. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub


    ''' <summary>
    ''' Uses the same sub-management screen and the same ComplianceBuys Update gate as the handler
    ''' above, but selects its BuyType mode.
    ''' </summary>
    Private Sub miComplianceInvestigators_Click(sender As Object, e As EventArgs) Handles miComplianceInvestigators.Click

        If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.ComplianceBuys) Then

            Dim oForm As New frmComplianceBuySubManagement
            oForm.ManagementMode = frmComplianceBuySubManagement.SubManagementMode.BuyType
            oForm.ShowDialog()
            oForm.Dispose()
        Else
            MsgBox("You do not have sufficient permission to Manage Compliance Buys. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Opens the main compliance-buy management screen under the same ComplianceBuys Update
    ''' permission and the same denial message as the two sub-management handlers.
    ''' </summary>
    Private Sub miComplianceBuyBenefits_Click(sender As Object, e As EventArgs) Handles miComplianceBuyBenefits.Click
        If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.ComplianceBuys) Then

            Dim oForm As New frmComplianceBuyManagement
            oForm.ShowDialog()
            oForm.Dispose()
        Else
            MsgBox("You do not have sufficient permission to Manage Compliance Buys. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Opens the event/follow-up groupings maintenance screen, passing this window's icon, for
    ''' staff with Update access to MaintainGroupings.
    ''' </summary>
    Private Sub miftVendor_MaintainEventFollowupGrouping_Click(sender As Object, e As EventArgs) Handles miMaintainGroupings.Click
        If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.MaintainGroupings) Then
            Try
                ' The screen receives this form's Icon in its constructor, so it shows the same
                ' icon as the vendor list.
                Dim objfrmMaintainGroupings As New frmMaintainEventFollowupGroupings(Me.Icon)
                objfrmMaintainGroupings.StartPosition = FormStartPosition.CenterScreen
                ' Reached only after the Update check has passed, so the grouping screen is set to
                ' Modify mode.
                Select Case CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.MaintainGroupings)
                    Case True
                        objfrmMaintainGroupings.Mode = FormModeTypeEnum.Modify

                    Case False

                        Select Case CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, WIC.Security.FeatureTypeEnum.MaintainGroupings)
                            Case True
                                objfrmMaintainGroupings.Mode = FormModeTypeEnum.[ReadOnly]

                            Case False
                                objfrmMaintainGroupings.Mode = FormModeTypeEnum.Add
                        End Select

                End Select

                ' Modal display, followed by Dispose once the user closes the screen. An exception
                ' before Dispose skips it and goes to HandleException.
                objfrmMaintainGroupings.ShowDialog()
                objfrmMaintainGroupings.Dispose()

            Catch ex As Exception
                Me.HandleException(ex, Me.Text)
            Finally
                Me.Cursor = System.Windows.Forms.Cursors.Default

            End Try

        Else
            MsgBox("You do not have sufficient permission to Manage Event/Follow-up Groupings. Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Opens the closing-trigger-events maintenance screen with this form's icon, gated on Update
    ''' access to MaintainClosingTriggerEvents.
    ''' </summary>
    Private Sub miMaintainClosingTriggerEvents_Click(sender As Object, e As EventArgs) Handles miMaintainClosingTriggerEvents.Click


        If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.MaintainClosingTriggerEvents) Then

            Try

                Dim objfrmMaintainClosingTriggerEvents As New frmMaintainClosingTriggerEvents(Me.Icon)
                objfrmMaintainClosingTriggerEvents.StartPosition = FormStartPosition.CenterScreen
                ' As in the other maintenance handlers, the Update check has already passed here,
                ' so the mode resolves to Modify.
                Select Case CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.MaintainClosingTriggerEvents)
                    Case True
                        objfrmMaintainClosingTriggerEvents.Mode = FormModeTypeEnum.Modify

                    Case False

                        Select Case CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, WIC.Security.FeatureTypeEnum.MaintainClosingTriggerEvents)
                            Case True
                                objfrmMaintainClosingTriggerEvents.Mode = FormModeTypeEnum.[ReadOnly]

                            Case False
                                objfrmMaintainClosingTriggerEvents.Mode = FormModeTypeEnum.Add
                        End Select

                End Select


                objfrmMaintainClosingTriggerEvents.ShowDialog()
                objfrmMaintainClosingTriggerEvents.Dispose()

            Catch ex As Exception
                Me.HandleException(ex, Me.Text)
            Finally
                Me.Cursor = System.Windows.Forms.Cursors.Default

            End Try

        Else
            MsgBox("You do not have sufficient permission to view Maintain Closing Trigger for Events.  Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
        End If


    End Sub

    ''' <summary>
    ''' Opens the above-50-percent vendor screen. Unlike most handlers it requires only Read access,
    ''' to the Above50Percent feature.
    ''' </summary>
    Private Sub miManageAbove50Percent_Click(sender As Object, e As EventArgs) Handles miManageAbove50Percent.Click

        ' No mode is set on this screen, so the Read permission only controls whether it opens at
        ' all.
        If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, WIC.Security.FeatureTypeEnum.Above50Percent) Then
            Try

                Dim objfrmAbove50PercentVendors As New frmAbove50PercentVendors
                objfrmAbove50PercentVendors.ShowDialog()
                objfrmAbove50PercentVendors.Dispose()

            Catch ex As Exception
                Me.HandleException(ex, Me.Text)

            Finally
                Me.Cursor = System.Windows.Forms.Cursors.Default
            End Try

        Else
            MsgBox("You do not have permission to Manage Above-50% Vendors.  Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
        End If

    End Sub

    Private Sub miManageAlerts_Select(sender As Object, e As EventArgs) Handles miManageAlerts.Select

    End Sub

    ''' <summary>
    ''' Opens the food price multiplier maintenance screen without any permission check in this
    ''' handler.
    ''' </summary>
    Private Sub miMaintainFoodPriceMultiplier_Click(sender As Object, e As EventArgs) Handles miMaintainFoodPriceMultiplier.Click

        Dim objfrmMaintainFoodPriceMultipliers As frmMaintainFoodPriceMultipliers = Nothing

        Try
            ' The dialog title is the menu item's caption without the mnemonic ampersand and
            ' trailing ellipsis. For example, "Maintain &Food Price Multiplier..." becomes
            ' "Maintain Food Price Multiplier". The two Boolean flags are passed through as given.
            objfrmMaintainFoodPriceMultipliers = New frmMaintainFoodPriceMultipliers(Me.Icon, miMaintainFoodPriceMultiplier.Text.Replace("&", "").Replace("...", ""), True, False)
            objfrmMaintainFoodPriceMultipliers.ShowDialog()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        Finally
            ' The variable starts as Nothing, so if the constructor throws there is nothing to
            ' dispose and this guard skips the call.
            If Not objfrmMaintainFoodPriceMultipliers Is Nothing Then
                objfrmMaintainFoodPriceMultipliers.Dispose()
                objfrmMaintainFoodPriceMultipliers = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Opens the bank exception list for staff with Read access to BankExceptions, showing a wait
    ''' cursor while it runs.
    ''' </summary>
    Private Sub miBankExceptions_Click(sender As Object, e As EventArgs) Handles miBankExceptions.Click
        ' The wait cursor is set before the permission check, and the Finally block restores it on
        ' every path, including the denial message.
        Me.Cursor = Cursors.WaitCursor

        Dim objfrmBankExceptions As frmBankExceptionList = Nothing
        Try

            If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, WIC.Security.FeatureTypeEnum.BankExceptions) Then
                ' Clears this form's broken-rules collection before the dialog opens, so entries
                ' left from earlier actions do not carry over.
                Me.mBrokenRules.Clear()
                objfrmBankExceptions = New frmBankExceptionList

                objfrmBankExceptions.ShowDialog()

            Else
                MsgBox("You do not have sufficient permission to view Manage Bank Exceptions.  Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

            ' The dialog is disposed in Finally only when it was created, which covers the denied
            ' and constructor-failure paths.
            If Not objfrmBankExceptions Is Nothing Then objfrmBankExceptions.Dispose()

        End Try
    End Sub

    ''' <summary>
    ''' Opens the online application parameters screen. Unlike the others, the gate is Create access
    ''' to AddManageOnlineApplicationParams rather than Read or Update.
    ''' </summary>
    Private Sub miManageOnlineApplicationParams_Click(sender As Object, e As EventArgs) Handles miManageOnlineApplicationParams.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            ' A staff member with only Read or Update on this feature is refused and sees the
            ' message below.
            If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, WIC.Security.FeatureTypeEnum.AddManageOnlineApplicationParams) Then
                Dim objManageOnlineApplicationParams As New frmManageOnlineAppParams
                objManageOnlineApplicationParams.ShowDialog()
                objManageOnlineApplicationParams.Dispose()

            Else
                MsgBox("You do not have sufficient permission to view Manage Online Application Parameters.  Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)

            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Opens the corporate parent zone screen for staff with Read access to MaintainZone. This
    ''' handler does not change the cursor.
    ''' </summary>
    Private Sub miManageZones_Click(sender As Object, e As EventArgs) Handles miManageZones.Click

        Try

            ' Read access is enough to open the zone screen, and no mode is passed to it.
            If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, WIC.Security.FeatureTypeEnum.MaintainZone) Then

                Dim objfrmCorpParentZone As New frmCorpParentZone
                objfrmCorpParentZone.ShowDialog()
                objfrmCorpParentZone.Dispose()

            Else
                MsgBox("You do not have sufficient permission to view Corporate Parent Zones.  Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)

            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        End Try
    End Sub

    ''' <summary>
    ''' Opens the retail items management screen, named with its full namespace, for staff with
    ''' Update access to ManageRetailItems.
    ''' </summary>
    Private Sub miManageRetailItems_Click(sender As Object, e As EventArgs) Handles miManageRetailItems.Click

        Try
            ' Without Update access the user sees the denial message even if they hold Read
            ' access.
            If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.ManageRetailItems) Then

                Dim objfrmManageRetailItems As New WIC.Windows.Vendor.frmManageRetailItems
                objfrmManageRetailItems.ShowDialog()
                objfrmManageRetailItems.Dispose()

            Else
                MsgBox("You do not have sufficient permission to view Manage Retail Items.  Please contact your supervisor.", MsgBoxStyle.Exclamation, Me.Text)

            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        End Try
    End Sub

    ''' <summary>
    ''' Opens the attach-document screen for the vendor in the grid's current row. No permission
    ''' check is made in this handler.
    ''' </summary>
    Private Sub miAttachDocument_Click(sender As Object, e As EventArgs) Handles miAttachDocument.Click
        Dim objfrmAttachDocumentVendorList As frmAttachDocumentVendorList = Nothing
        Try
            ' The arguments are a resource icon, the menu caption without "&" and "...", the fixed
            ' value 57, and the current row's VendorListItem. If the grid has no data source,
            ' indexing the Nothing cast throws, and the Catch reports it.
            objfrmAttachDocumentVendorList = New frmAttachDocumentVendorList(Me.mResourceManager.GetIcon(4156D), _
                                                                             miAttachDocument.Text.Replace("&", "").Replace("...", ""), _
                                                                             57, _
                                                                             CType(Me.dgVendorList.DataSource, VendorListItems)(Me.dgVendorList.CurrentCell.RowNumber), _
                                                                             Nothing)
            objfrmAttachDocumentVendorList.ShowDialog()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        Finally
            ' Only a dialog that was actually constructed gets disposed, so a failure while
            ' reading the current row leaves nothing to clean up.
            If Not objfrmAttachDocumentVendorList Is Nothing Then
                objfrmAttachDocumentVendorList.Dispose()
                objfrmAttachDocumentVendorList = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Opens the communication template selector for the "Vendor" context, gated on Read access to
    ''' AddManageCommunicationTemplates.
    ''' </summary>
    Private Sub miManageCommunicationTemplates_Click(sender As Object, e As EventArgs) Handles miManageCommunicationTemplates.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, WIC.Security.FeatureTypeEnum.AddManageCommunicationTemplates) Then
                Dim objfrmSelectCommunicationTemplate As New frmSelectCommunicationTemplate("Vendor")
                ' The dialog caption is the menu item text with only the ampersand removed, so a
                ' trailing ellipsis, if present, stays in the title.
                objfrmSelectCommunicationTemplate.Text = miManageCommunicationTemplates.Text.Replace("&", "")
                objfrmSelectCommunicationTemplate.ShowDialog()
                objfrmSelectCommunicationTemplate.Dispose()

            Else
                ' Resource string 5108 is a format template. String.Format puts the feature name
                ' into its {0} placeholder to build the denial message.
                MsgBox(String.Format(Me.mResourceManager.GetString(5108D), _
                    "Manage Communication Templates"), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Opens web access (online profile) management for the selected vendor, gated on Update access
    ''' to AddOnlineProfile. Terminated vendors are refused.
    ''' </summary>
    Private Sub miWebAccess_Click(sender As Object, e As EventArgs) Handles miWebAccess.Click
        Me.Cursor = Cursors.WaitCursor
        Dim objfrmOnlineProfile As FrmOnlineProfile = Nothing
        Dim objdsOnlineProfile As dsOnlineProfile
        Dim selectedItem As VendorListItem
        Dim mVendorListItems As VendorListItems
        Try
            ' The permission is checked before any grid access, so denied users never touch the
            ' data source.
            If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.AddOnlineProfile) Then
                ' A new, empty profile dataset is created every time. Profiles fetched for a
                ' vendor are merged into it, and the unbound-grid path hands it over empty.
                objdsOnlineProfile = New dsOnlineProfile()
                ' With a bound grid the form is opened for the current row's vendor; with no data
                ' source, the Else branch opens it with no vendor set. A bound but empty list
                ' opens nothing.
                If Not Me.dgVendorList.DataSource Is Nothing Then
                    mVendorListItems = CType(Me.dgVendorList.DataSource, VendorListItems)
                    If mVendorListItems.Count > 0 Then
                        selectedItem = CType(mVendorListItems.Item(Me.dgVendorList.CurrentCell.RowNumber), VendorListItem)
                        ' A vendor whose CurrentStatus is Terminated gets an explanatory message
                        ' instead of the profile screen.
                        If selectedItem.CurrentStatus = VendorStatusEnum.Terminated Then
                            Dim alertMessage As String
                            ' The status wording comes from the cached VendorStatusCodes
                            ' dictionary, looked up by the vendor's CurrentStatus, so the message
                            ' uses the same text as elsewhere in the application.
                            alertMessage = "You cannot Manage Web Access because the vendor is " + WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.VendorStatusCodes, selectedItem.CurrentStatus, False) + "."
                            MsgBox(alertMessage, MsgBoxStyle.Exclamation, "Manage Web Access")
                        Else
                            ' The caption strips the mnemonic and ellipsis from the menu text, and
                            ' CurrentVendor is set before any data is loaded so the form knows
                            ' which vendor it edits.
                            objfrmOnlineProfile = New FrmOnlineProfile(Me.mResourceManager.GetIcon(4181D), miWebAccess.Text.Replace("&", "").Replace("...", ""))
                            objfrmOnlineProfile.CurrentVendor = selectedItem
                            Dim xmlObj As String = Nothing
                            ' The vendor service returns the vendor's online profiles as an XML
                            ' string, keyed by VendorId.
                            xmlObj = WIC.ServiceAgents.ServiceInstance.VendorServices().GetOnlineProfiles(selectedItem.VendorId)
                            ' A Nothing reply leaves the dataset empty. Otherwise the XML is
                            ' turned into a dsOnlineProfile and merged into the new dataset.
                            If Not xmlObj Is Nothing Then
                                objdsOnlineProfile.Merge(ObjectTranslator.fromXML(xmlObj, GetType(dsOnlineProfile)))
                            End If
                            objfrmOnlineProfile.OnlineProfileDS = objdsOnlineProfile
                            objfrmOnlineProfile.ShowDialog()
                        End If
                    End If
                Else
                    ' No list is bound, so the profile screen opens with the empty dataset and
                    ' without a CurrentVendor.
                    objfrmOnlineProfile = New FrmOnlineProfile(Me.mResourceManager.GetIcon(4181D), miWebAccess.Text.Replace("&", "").Replace("...", ""))
                    objfrmOnlineProfile.OnlineProfileDS = objdsOnlineProfile
                    objfrmOnlineProfile.ShowDialog()
                End If
            Else
                ' Fills the {0} placeholder of template 5108 with Replace rather than
                ' String.Format. The caption is the cleaned menu text, and the title is
                ' InitialWindowTitle instead of Me.Text.
                MsgBox(Me.mResourceManager.GetString(5108D).Replace("{0}", miWebAccess.Text.Replace("&", "").Replace("...", "")), MsgBoxStyle.Exclamation, InitialWindowTitle)
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        Finally
            ' Disposal sits in Finally so the profile form is released even if loading or merging
            ' the XML throws after the form was constructed.
            If Not objfrmOnlineProfile Is Nothing Then
                objfrmOnlineProfile.Dispose()
                objfrmOnlineProfile = Nothing
            End If
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the EBT redemption screen with this form's icon. There is no permission check in this
    ''' handler.
    ''' </summary>
    Private Sub miEBTRedemption_Click(sender As Object, e As EventArgs) Handles miEBTRedemption.Click
        Dim objfrmFrmEBTRedemption As frmEBTRedemption = Nothing


        Try
            ' If the constructor throws, the variable stays Nothing and the Finally guard skips
            ' Dispose.
            objfrmFrmEBTRedemption = New frmEBTRedemption(Me.Icon)
            objfrmFrmEBTRedemption.ShowDialog()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        Finally
            If Not objfrmFrmEBTRedemption Is Nothing Then
                objfrmFrmEBTRedemption.Dispose()
                objfrmFrmEBTRedemption = Nothing
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Opens the direct shipment item redemption screen. Update access makes it editable, Read
    ''' access alone opens it read-only, and no access shows a message.
    ''' </summary>
    Private Sub miDirectShipManagement_Click(sender As Object, e As EventArgs) Handles miDirectShipManagement.Click

        Me.Cursor = Cursors.WaitCursor

        Try

            ' Update is checked first, so a user holding both rights gets the editable screen.
            If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, WIC.Security.FeatureTypeEnum.DirectShipment) Then
                Dim objfrmDirectShipmentItemRedemption As New WIC.Windows.FoodInstruments.frmDirectShipmentItemRedemption()
                objfrmDirectShipmentItemRedemption.ViewOnly = False
                objfrmDirectShipmentItemRedemption.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\vendor.chm"
                objfrmDirectShipmentItemRedemption.ShowDialog()
                objfrmDirectShipmentItemRedemption.Dispose()
            Else
                ' This branch is reached only without Update, and ViewOnly = True below limits the
                ' user to viewing.
                If CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, WIC.Security.FeatureTypeEnum.DirectShipment) Then
                    Dim objfrmDirectShipmentItemRedemption As New WIC.Windows.FoodInstruments.frmDirectShipmentItemRedemption()
                    objfrmDirectShipmentItemRedemption.ViewOnly = True
                    ' The help file path is built from the application's base directory and its
                    ' parent's help folder. It is the same in both branches.
                    objfrmDirectShipmentItemRedemption.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\vendor.chm"
                    objfrmDirectShipmentItemRedemption.ShowDialog()
                    objfrmDirectShipmentItemRedemption.Dispose()
                Else
                    ' Builds the denial message by putting resource string 5124 into the #MSG#
                    ' placeholder of template 5001.
                    MsgBox(Me.mResourceManager.GetString(5001D).Replace("#MSG#", Me.mResourceManager.GetString(5124D)), MsgBoxStyle.Exclamation, InitialWindowTitle)
                End If
            End If

        Catch ex As Exception
            ' Unlike the other handlers, errors here are reported under InitialWindowTitle rather
            ' than this window's current caption.
            Me.HandleException(ex, InitialWindowTitle)

        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    Partial Private Class MyDatagrid
        Inherits WIC.Windows.Common.DataGrid

        ''' <summary>
        ''' Stores the value of the ColResize property; it starts as False until set.
        ''' </summary>
        Private bColResize As Boolean


        ''' <summary>
        ''' A plain read/write flag on the grid subclass. Nothing in this class reads it, so any
        ''' effect depends on code that checks it.
        ''' </summary>
        Public Property ColResize() As Boolean
            Get
                Return bColResize
            End Get
            Set(ByVal Value As Boolean)
                bColResize = Value
            End Set
        End Property


    End Class

End Class
