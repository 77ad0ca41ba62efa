' Hosts a three-step food item wizard that shows each step form inside a panel and passes one
' FoodItemInfo between them. Setting Page first takes the edited FoodItemInfo back from step 1 or
' step 3, then creates or refreshes the target step and shows it. Step forms are created on first
' visit and kept for reuse. Closing with Cancel asks whether to save pending changes. Finish saves
' the item through the service agent, hands the saved item to step 2 to save its grid, and closes
' with OK.
Imports WIC.Windows.Common
Imports WIC.FoodInstruments
Imports WIC.Common


Partial Public Class frmFoodItemWizard

#Region " Class Members "

    Private mFoodItemInfo As FoodItemInfo
    Private WithEvents frm1 As frmFoodItemWizardStep1
    Private WithEvents frm2 As frmFoodItemWizardStep2
    Private WithEvents frm3 As frmFoodItemWizardStep3
    Private mFormMode As FormModeTypeEnum
    ''' <summary>
    ''' Stays 0 until Load sets Page to 1, so the first Page change has no step to copy the item
    ''' back from.
    ''' </summary>
    Private mPage As Integer = 0
    Private mConvRatioChanged As Boolean

#End Region

#Region " Form Properties "

    Public Property ConvRatioChanged() As Boolean
        Get
            Return mConvRatioChanged
        End Get
        Set(ByVal Value As Boolean)
            mConvRatioChanged = Value
        End Set
    End Property

    Public Property FoodItemInfo() As FoodItemInfo
        Get
            Return mFoodItemInfo
        End Get
        Set(ByVal Value As FoodItemInfo)
            mFoodItemInfo = Value
        End Set
    End Property

    ''' <summary>
    ''' Step 2 is never read back here; it is built from mFoodItemInfo.FoodItem instead. For
    ''' example, going from page 1 to 2 copies frm1.FoodItemInfo into mFoodItemInfo, builds or
    ''' reloads frm2, and sets the title to "Food Item Wizard (2 of 3)".
    ''' </summary>
    Public WriteOnly Property Page() As Integer
        Set(ByVal Value As Integer)
            Select Case mPage
                Case 1
                    mFoodItemInfo = frm1.FoodItemInfo
                Case 3
                    mFoodItemInfo = frm3.FoodItemInfo
            End Select

            Select Case Value
                Case 1
                    If (frm1 Is Nothing) Then
                        frm1 = New frmFoodItemWizardStep1(mFormMode)
                    End If
                    frm1.FoodItemInfo = mFoodItemInfo
                    DockForm(Me.frm1)
                    ' Only the shown step keeps its halo, which marks the current step.
                    If (Not Me.frm1 Is Nothing) Then frm1.HideHalo()
                    If (Not frm2 Is Nothing) Then frm2.HideHalo()
                    If (Not frm3 Is Nothing) Then frm3.HideHalo()
                    frm1.UnhideHalo()
                    frm1.Show()

                Case 2
                    If (frm2 Is Nothing) Then
                        frm2 = New frmFoodItemWizardStep2(mFormMode, mFoodItemInfo.FoodItem)
                    Else
                        frm2.ReloadFormAndDataFromNewBO()
                    End If
                    Me.DockForm(Me.frm2)
                    Me.frm2.UnhideHalo()
                    If (Not Me.frm1 Is Nothing) Then frm1.HideHalo()
                    If (Not Me.frm3 Is Nothing) Then frm3.HideHalo()
                    Me.frm2.Show()
                    frm2.Focus()


                Case 3
                    If (frm3 Is Nothing) Then
                        Me.frm3 = New frmFoodItemWizardStep3(mFormMode)
                        Me.frm3.FoodItemInfo = mFoodItemInfo
                    Else
                        Me.frm3.FoodItemInfo = mFoodItemInfo
                        Me.frm3.LoadFormFromBO()
                    End If

                    Me.frm3.EnableDisableControls()
                    Me.DockForm(Me.frm3)
                    If (Not Me.frm1 Is Nothing) Then frm1.HideHalo()
                    If (Not Me.frm2 Is Nothing) Then frm2.HideHalo()
                    Me.frm3.UnhideHalo()
                    Me.frm3.Show()

                ' Throws before mPage changes, but after the item may already have been copied
                ' back from the current step.
                Case Else
                    Throw New Exception("Invalid Page")

            End Select
            mPage = Value
            Me.Text = String.Format("Food Item Wizard ({0} of 3)", Me.mPage)
        End Set
    End Property

#End Region

#Region " Form Methods "



    Public Sub New(ByVal formMode As FormModeTypeEnum)
        InitializeComponent()
        Me.mFormMode = formMode
    End Sub

#End Region

#Region " Form Events "

    ''' <summary>
    ''' Finish sets DialogResult to OK before calling Close, so that second pass returns at once and
    ''' does not prompt again.
    ''' </summary>
    Private Sub frmFoodItemWizard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Me.DialogResult <> Windows.Forms.DialogResult.Cancel Then
                Return
            End If


            ' Counts as changed if step 2's grid has edits or the purchase sizes are dirty.
            Dim bHasChanges As Boolean = False

            If Not frm2 Is Nothing AndAlso frm2.GridHasChanges Then bHasChanges = True
            If Not mFoodItemInfo Is Nothing AndAlso Not mFoodItemInfo.ItemPurchaseSizes Is Nothing AndAlso mFoodItemInfo.ItemPurchaseSizes.IsDirty Then bHasChanges = True

            If (bHasChanges) Then
                Dim msg As String
                msg = "Do you want to save your changes?"
                Select Case MsgBox(msg, MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, Me.Text)
                    Case MsgBoxResult.Yes ' Yes
                        Try
                            Me.Finish()
                        Catch
                            ' Keeps the form open when saving fails; the outer handler then
                            ' reports the rethrown error.
                            e.Cancel = True
                            Throw
                        End Try

                    Case MsgBoxResult.No

                    Case MsgBoxResult.Cancel
                        e.Cancel = True
                End Select
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmFoodItemWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.WICApplicationIcon)
        ' Opens step 1 of the wizard as soon as the form loads.
        Page = 1
    End Sub

    Private Sub DockForm(ByVal f As Form)
        f.FormBorderStyle = FormBorderStyle.None
        ' A form must stop being top-level before it can be added to the panel as a child control.
        f.TopLevel = False
        ' The previous step is only hidden: step forms stay in the panel and in their fields and are reused (Mono makes a
        ' form taken out of the panel anew when it is added again, and runs its Load again).
        For Each shownStep As Control In pnlMain.Controls
            shownStep.Hide()
        Next
        pnlMain.Controls.Add(f)
        f.Show()
        ' Docked once shown: Mono scales step 1 by its font as it loads (Windows, at its designed font, does not); docked
        ' before, the step kept its right-anchored Next, Back and Cancel past the window's right edge.
        f.Dock = DockStyle.Fill
        f.Focus()
    End Sub

#End Region

#Region " Form Functions "

    Public Sub Finish()
        ' The returned object replaces the current item, so step 2 gets the saved version before
        ' its grid is saved.
        mFoodItemInfo = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodItemInfo(mFoodItemInfo)
        If Not Me.frm2 Is Nothing Then
            Me.frm2.FoodItemInfo = mFoodItemInfo
            frm2.SaveGrid()
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


#End Region

End Class
