' A dialog that asks the user to pick one of four business ownership structures. The caller sets
' WizardMode and OwnershipType before showing it. On load in View mode, the stored type is checked
' and all four choices are disabled. In Edit mode the stored type is only checked, and in any
' other mode nothing is preselected. OK copies the checked choice into OwnershipType and closes
' with DialogResult.OK. Cancel disposes the form. Errors in the handlers go to HandleException
' with the form title.
Option Strict Off
Option Explicit On 

Imports WIC.Windows.Common
Imports WIC.Vendor

Public Class frmSelectOwnershipStructure
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Member Variables "
    ''' <summary>
    ''' Holds the type passed in by the caller and, after OK, the user's choice. It keeps its
    ''' earlier value if no choice is checked when OK is pressed.
    ''' </summary>
    Private mOwnershipType As OwnershipStructureTypeEnum
    Private mWizardMode As FormModeTypeEnum
#End Region

#Region " Constants "
    Const FormTitle As String = "Select Type of Ownership"
#End Region

#Region " Public Properties "
    Public Property OwnershipType() As OwnershipStructureTypeEnum
        Get
            OwnershipType = mOwnershipType
        End Get
        Set(ByVal Value As OwnershipStructureTypeEnum)
            mOwnershipType = Value
        End Set
    End Property
    Public Property WizardMode() As FormModeTypeEnum
        Get
            WizardMode = mWizardMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mWizardMode = Value
        End Set
    End Property

#End Region

#Region " Form Event Handlers "
    Private Sub frmSelectOwnershipStructure_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor

        ' The help file is resolved one folder above the application's base directory. This step
        ' runs before the Try block, so it is not covered by HandleException.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"

        Try
            Me.Text = FormTitle
            ' View and Edit preselect the same choice. Only View also locks the choices so the
            ' user cannot change them.
            If WizardMode = FormModeTypeEnum.View Then
                Select Case mOwnershipType
                    Case OwnershipStructureTypeEnum.Sole
                        radSoleOwnership.Checked = True
                    Case OwnershipStructureTypeEnum.Partnership
                        radPartnership.Checked = True
                    Case OwnershipStructureTypeEnum.Corporation
                        radCorporation.Checked = True
                    Case OwnershipStructureTypeEnum.Commissary
                        radCommissary.Checked = True
                End Select
                radSoleOwnership.Enabled = False
                radPartnership.Enabled = False
                radCorporation.Enabled = False
                radCommissary.Enabled = False
            ElseIf WizardMode = FormModeTypeEnum.Edit Then
                Select Case mOwnershipType
                    Case OwnershipStructureTypeEnum.Sole
                        radSoleOwnership.Checked = True
                    Case OwnershipStructureTypeEnum.Partnership
                        radPartnership.Checked = True
                    Case OwnershipStructureTypeEnum.Corporation
                        radCorporation.Checked = True
                    Case OwnershipStructureTypeEnum.Commissary
                        radCommissary.Checked = True
                End Select
            End If


        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region " Button Event Handlers "
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor = Cursors.WaitCursor

        Try
            ' The checks run in order, and the first checked choice wins. If none is checked,
            ' mOwnershipType is left as it was.
            If radSoleOwnership.Checked Then
                mOwnershipType = OwnershipStructureTypeEnum.Sole
            ElseIf radPartnership.Checked Then
                mOwnershipType = OwnershipStructureTypeEnum.Partnership
            ElseIf radCorporation.Checked Then
                mOwnershipType = OwnershipStructureTypeEnum.Corporation
            ElseIf radCommissary.Checked Then
                mOwnershipType = OwnershipStructureTypeEnum.Commissary
            End If
            radPartnership.Enabled = False
            radCorporation.Enabled = False
            radCommissary.Enabled = False
            ' Setting DialogResult on a form shown with ShowDialog closes it and returns OK to the
            ' caller, who then reads OwnershipType.
            DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Cursor = Cursors.WaitCursor

        Try
            ' Cancel disposes the form instead of setting DialogResult, so mOwnershipType is not
            ' updated on this path.
            Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
#End Region


End Class
