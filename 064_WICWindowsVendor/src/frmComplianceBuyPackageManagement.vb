' A dialog that updates, saves under a new name, or deletes one compliance buy package held in the
' DataSet the caller assigns to Packages before showing the form. On load it checks that table 0
' has a row and offers only Save As when that row has no PackageID of 1 or more. When OK is
' clicked it runs VerifyFormEntries and calls the vendor service method for the checked option,
' then sets DialogResult to OK. Any exception is passed to HandleException and DialogResult is
' left unset.
#Region " Imports directives "
Imports WIC.Shared
Imports WIC.ServiceAgents
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Security
Imports WIC.Vendor.BusinessLayer

Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.ApplicationBlocks.ApplicationCommon

#End Region

Public Class frmComplianceBuyPackageManagement
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Class-Level Variables "

    ''' <summary>
    ''' Table 0 row 0 is the package being managed, and column 0 of table 2 holds the names already
    ''' saved, which the duplicate check reads.
    ''' </summary>
    Private mPackages As DataSet

#End Region

#Region " Properties "

    Private ReadOnly Property IsSaveOnly() As Boolean
        Get
            ' OrElse short-circuits, so Rows(0) is never read on an empty table. A PackageID of 0,
            ' for example, gives True and leaves only Save As.
            Return (mPackages.Tables(0).Rows.Count = 0 OrElse mPackages.Tables(0).Rows(0).Item("PackageID") < 1)
        End Get
    End Property

    Public Property Packages() As DataSet
        Get
            Return Me.mPackages
        End Get
        Set(ByVal Value As DataSet)
            Me.mPackages = Value
        End Set
    End Property

#End Region

#Region " Events "

    Private Sub frmComplianceBuyPackageManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = WIC.Common.ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.VendorPending)

        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "23000")

        Try
            ' The guard comes before IsSaveOnly because that property reads Tables(0).Rows(0) and
            ' would fail on a missing or empty table.
            If IsNothing(Packages) OrElse _
                Packages.Tables.Count = 0 OrElse _
                Packages.Tables(0).Rows.Count = 0 Then

                Throw New Exception("A package is required in order to perform package management.")
            End If

            ' The control name stored in Tag is passed with each error rule in VerifyFormEntries
            ' so that the error refers to this text box.
            txtSaveAs.Tag = txtSaveAs.Name

            If IsSaveOnly Then
                rbDelete.Enabled = False
                rbUpdate.Enabled = False
                ' Checking this option raises SelectedAction_Changed, which enables txtSaveAs.
                rbSaveAs.Checked = True

            Else
                ' SelectedAction_Changed enables the box again later if the user picks Save As.
                txtSaveAs.Enabled = False

                ' When Name is DBNull, both labels keep their designer text.
                If Not IsDBNull(Packages.Tables(0).Rows(0).Item("Name")) Then
                    lblUpdateName.Text = CStr(Packages.Tables(0).Rows(0).Item("Name"))
                    lblDeleteName.Text = lblUpdateName.Text
                End If

            End If

        Catch ex As Exception
            ' at a minimum: disable all controls on the form
            Dim ctl As Control

            ' Disabling every control and then re-enabling Cancel leaves closing the dialog as the
            ' only action.
            For Each ctl In Controls
                ctl.Enabled = False
            Next

            btnCancel.Enabled = True
            HandleException(ex, Text)

        End Try

    End Sub

#End Region

#Region " Methods "

#Region " Public "

    ''' <summary>
    ''' Returns False when the current staff member lacks the given access level for the
    ''' CompBuyPackage feature, and raises a business error whose verb matches the level. For
    ''' example, Edit gives "edit", and any level without its own case gives "access".
    ''' </summary>
    Public Function CheckPreConditionsOK(ByVal AccessLevel As AccessLevelTypeEnum) As Boolean
        Dim flagActionCanOccur As Boolean = True

        If Not (WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevel, FeatureTypeEnum.CompBuyPackage)) Then
            flagActionCanOccur = False

            Select Case AccessLevel
                Case AccessLevelTypeEnum.Add
                    RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                    String.Format(ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.AccessDeniedForAction), _
                      "add", "Compliance Buy Package"), , )

                Case AccessLevelTypeEnum.Edit
                    RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                    String.Format(ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.AccessDeniedForAction), _
                      "edit", "Compliance Buy Package"), , )

                Case AccessLevelTypeEnum.View
                    RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                    String.Format(ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.AccessDeniedForAction), _
                      "view", "Compliance Buy Package"), , )

                Case Else
                    RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                    String.Format(ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.AccessDeniedForAction), _
                      "access", "Compliance Buy Package"), , )

            End Select

        End If

        Return flagActionCanOccur

    End Function

#End Region

#Region " Private "

    Private Sub SelectedAction_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbUpdate.CheckedChanged, _
        rbSaveAs.CheckedChanged, rbDelete.CheckedChanged

        ' The handler runs for both the unchecking and the checking event, so the text box stays
        ' enabled only while Save As is the checked option.
        Me.txtSaveAs.Enabled = rbSaveAs.Checked

        ' The sender test limits the focus move to the checking of rbSaveAs itself, not the
        ' unchecking of the other options.
        If CType(sender, Object) Is Me.rbSaveAs AndAlso rbSaveAs.Checked Then
            Me.txtSaveAs.Focus()
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' On any entry error this throws FormVerificationException, which jumps to the Catch
            ' before any service call.
            VerifyFormEntries()

            ' Select Case True takes the first checked option. If none is checked, no service call
            ' runs, yet DialogResult is still set to OK.
            Select Case True
                Case Me.rbUpdate.Checked
                    ServiceInstance.VendorServices.UpdateComplianceBuyPackages(Me.Packages)

                Case Me.rbSaveAs.Checked
                    ' The new name is written into row 0 before the save, so the DataSet that is
                    ' sent carries it.
                    Me.Packages.Tables(0).Rows(0).Item("Name") = Me.txtSaveAs.Text
                    ServiceInstance.VendorServices.SaveComplianceBuyPackages(Me.Packages)

                Case Me.rbDelete.Checked
                    Select Case AskQuestion(String.Format(ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.AreYouSure), "delete", "Compliance Buy Package"), Me.Text)
                        Case System.Windows.Forms.DialogResult.Yes
                            ServiceInstance.VendorServices.DeleteComplianceBuyPackages(Me.Packages)

                        Case System.Windows.Forms.DialogResult.No
                            ' Answering No cancels the dialog. Answering Cancel only leaves the
                            ' method, so the user can choose again.
                            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel : Exit Sub

                        Case System.Windows.Forms.DialogResult.Cancel
                            Exit Sub

                    End Select

            End Select

            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try

    End Sub

    Private Sub VerifyFormEntries()
        Dim Errors As New DRALENIA.BPDS.Rules

        Try
            If Me.rbSaveAs.Checked Then
                If Me.txtSaveAs.Text.Length = 0 Then
                    Errors.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                        ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.ValueCannotBeNull).Replace("{Control Label}", Me.rbSaveAs.Text), , _
                        CType(Me.txtSaveAs.Tag, String))
                End If
            End If

            ' The comparison ignores case through ToLower, so "Spring" matches a saved "SPRING".
            ' Exit For stops after the first match, so at most one duplicate error is added.
            If Me.rbSaveAs.Checked AndAlso Me.txtSaveAs.Text.Length > 0 Then
                ' compare the name entered with those already saved to the db for the data that is displayed on this form
                Dim i As Integer

                With Me.Packages.Tables(2)
                    For i = 0 To .Rows.Count - 1
                        If Not IsDBNull(.Rows(i).Item(0)) Then
                            ' found a name match
                            If CType(.Rows(i).Item(0), String).ToLower = Me.txtSaveAs.Text.ToLower Then
                                Errors.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The specified package name is already in use.", , _
                                    CType(Me.txtSaveAs.Tag, String))

                                Exit For
                            End If
                        End If
                    Next

                End With

            End If

        Catch ex As Exception
            ' An exception raised while checking, such as from a missing table 2, becomes an error
            ' rule and is reported through the same verification exception.
            Errors.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, , )

        Finally
            ' Finally runs on every path. It throws all collected errors together, or calls
            ' ClearHalo when there are none.
            If Errors.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(Errors)
            Else
                ClearHalo()
            End If

            Errors = Nothing
        End Try

    End Sub

#End Region

#End Region

End Class
