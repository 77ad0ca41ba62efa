' Lets a user edit the first benefit period of an EBT benefits issuance that the host form assigns
' through BenefitsIssuance before showing the dialog. Load shows the issuance's FDTU and LDTU
' dates, defaults the package size to full and fills the override-reason list. OK validates the
' choices, writes the package size code and reason back into that same issuance object, and
' returns DialogResult.OK; Cancel returns Cancel and disposes the form.
Imports WIC.FoodInstruments
Imports WIC.FoodInstruments.PackageController
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DateTimeExtensions
Imports WIC.Common
Imports WIC.Common.ResourceUtility
Imports System.ComponentModel

Public Class frmEBTEditFirst
    Private mFDTU As Date
    Private mLDTU As Date
    Private mBenifitsIssuance As BenefitsIssuance
    Private mResourceManager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Must be set before the form loads, because Load reads it to fill the date labels and OK
    ''' writes into it.
    ''' </summary>
    Public Property BenefitsIssuance() As BenefitsIssuance
        Get
            Return mBenifitsIssuance
        End Get
        Set(ByVal Value As BenefitsIssuance)
            mBenifitsIssuance = Value
        End Set
    End Property

    Private Sub frmChecksEditFirst_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This local shadows the field of the same name, so the Finally below clears only this
        ' instance; ValidateControls keeps using the field.
        Dim mResourceManager As WIC.Common.ResourceManager = New WIC.Common.ResourceManager
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\Clinic.chm"

        Try
            Me.Icon = mResourceManager.GetIcon(4137D) ' Edit Checks - First Benefit Period
            'Get the issuance being edited from the host form
            If Not mBenifitsIssuance Is Nothing Then
                lblFDTU.Text = mBenifitsIssuance.FDTU
                lblLDTU.Text = mBenifitsIssuance.LDTU
            End If
            lblFDTU.ForeColor = SystemColors.Highlight
            lblLDTU.ForeColor = SystemColors.Highlight
            ' Full size is preselected, so the package-size check in ValidateControls only fails
            ' if the user clears every option.
            radSizeFull.Checked = True
            LoadReasonList()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            'Clean up
            mResourceManager = Nothing
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            'Validate the form
            ValidateControls()

            'Set the benefits issuance information
            If radSizeFull.Checked Then
                mBenifitsIssuance.PackageSize = "0"
            ElseIf radSizeOneHalf.Checked Then
                mBenifitsIssuance.PackageSize = "2"
            ElseIf radSizeOneQuarter.Checked Then
                mBenifitsIssuance.PackageSize = "3"
            Else
                mBenifitsIssuance.PackageSize = "1"
            End If
            ' Stores the ExternalID of the chosen dictionary item, because that is the combo's
            ' ValueMember.
            mBenifitsIssuance.OverrideReason = cboReason.SelectedValue

            'Set dialog result and close
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.DialogResult = DialogResult.Cancel
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmChecksEditFirst_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        'Clean up
        mResourceManager = Nothing
    End Sub

    Private Sub LoadReasonList()
        Dim mDictionaryListItems As WIC.LocalCache.DictionaryListItems
        Const constOverrideReason As Integer = CInt(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.EBTOverrideReasonEditReissue) 'Clinic Override Reason EBT

        Try
            'Instantiate the collection
            mDictionaryListItems = New WIC.LocalCache.DictionaryListItems
            mDictionaryListItems = WIC.LocalCache.Dictionary.GetList(constOverrideReason, False, False)
            mDictionaryListItems.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            'Reason for Editing drop down
            With cboReason
                ' A fresh BindingContext keeps this combo's current position independent of any
                ' other control bound to the same list.
                .BindingContext = New BindingContext
                .DataSource = mDictionaryListItems
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
            End With
            ' Starts with no reason selected, so the user must choose one explicitly;
            ' ValidateControls rejects index -1.
            cboReason.SelectedIndex = -1
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Gathers every failed check into one Rules collection before throwing, so the user sees all
    ''' missing fields at once rather than one per click.
    ''' </summary>
    Private Sub ValidateControls()

        Dim verificationRules As Rules = New Rules
        If radSizeFull.Checked = False AndAlso radSizeThreeQuarter.Checked = False AndAlso _
           radSizeOneHalf.Checked = False AndAlso radSizeOneQuarter.Checked = False Then
            ' Resource string 10032 is a message template whose "{Control Label}" placeholder is
            ' replaced by the group's caption; the Tag identifies the offending control.
            verificationRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", grpPackageSize.Text), "", grpPackageSize.Tag))
        End If

        If cboReason.SelectedIndex = -1 Then
            verificationRules.Add(New Rule(Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", lblReasonForEditing.Text), "", cboReason.Tag))
        End If

        If verificationRules.Count > 0 Then
            Throw New FormVerificationException(verificationRules)
        End If
    End Sub

End Class 'frmEBTEditFirst
