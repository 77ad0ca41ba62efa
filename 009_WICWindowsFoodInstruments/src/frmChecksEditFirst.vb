' Lets a user change the package size and override reason of a benefits issuance that the caller
' assigns through the BenefitsIssuance property. Load shows the issuance's FDTU and LDTU values,
' fills the reason list and checks the radio button for the stored size code. OK runs
' ValidateControls, then writes the size code and chosen reason back into that same object and
' returns DialogResult.OK. A validation failure is thrown, reported by HandleException, and leaves
' the form open. Size codes are "0" full, "1" three quarter, "2" one half and "3" one quarter.
Imports WIC.Common
Imports WIC.FoodInstruments
Imports DRALENIA.BPDS
Imports WIC.LocalCache.Dictionary
Imports WIC.LocalCache

Public Class frmChecksEditFirst

#Region " Form Variables "

    Private mFDTU As Date
    Private mLDTU As Date
    ''' <summary>
    ''' Edited in place: OK writes into this object, so the caller sees the changes through its own
    ''' reference.
    ''' </summary>
    Private mBenifitsIssuance As BenefitsIssuance
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Used as both the key and the text of the blank reason entry, which stands for no reason
    ''' chosen.
    ''' </summary>
    Private Const BlankValue As String = ""

#End Region

#Region " Properties "

    ''' <summary>
    ''' Must be set before OK is pressed, because validation and OK both read and write this object.
    ''' </summary>
    Public Property BenefitsIssuance() As BenefitsIssuance
        Get
            Return mBenifitsIssuance
        End Get
        Set(ByVal Value As BenefitsIssuance)
            mBenifitsIssuance = Value
        End Set
    End Property

#End Region

#Region " Form Events "

    Private Sub frmChecksEditFirst_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim rm As New ResourceManager

        'Set GUI Help File
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"

        Try
            Me.Icon = rm.GetIcon(4137)

            lblFDTU.ForeColor = System.Drawing.SystemColors.Highlight
            lblLDTU.ForeColor = System.Drawing.SystemColors.Highlight

            LoadReasonList()

            'If passing in an existing check, fill controls
            If Not mBenifitsIssuance Is Nothing Then

                lblFDTU.Text = mBenifitsIssuance.FDTU
                lblLDTU.Text = mBenifitsIssuance.LDTU
                ' This runs after LoadReasonList so the combo is already bound. It selects the
                ' entry whose ExternalID matches the stored reason.
                cboReason.SelectedValue = mBenifitsIssuance.OverrideReason

                Dim PackageSize As String = mBenifitsIssuance.PackageSize
                ' A code outside 0 to 3 leaves every size button unchecked, so ValidateControls
                ' rejects OK until the user picks one.
                Select Case PackageSize
                    Case "0"
                        radSizeFull.Checked = True
                    Case "1"
                        radSizeThreeQuarter.Checked = True
                    Case "2"
                        radSizeOneHalf.Checked = True
                    Case "3"
                        radSizeOneQuarter.Checked = True
                End Select

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            rm = Nothing
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Try

            ' Throws FormVerificationException on any failed rule, which skips the write-back
            ' below and leaves the issuance unchanged.
            Me.ValidateControls()

            If radSizeFull.Checked Then
                mBenifitsIssuance.PackageSize = "0"
            ElseIf radSizeOneHalf.Checked Then
                mBenifitsIssuance.PackageSize = "2"
            ElseIf radSizeOneQuarter.Checked Then
                mBenifitsIssuance.PackageSize = "3"
            Else
                mBenifitsIssuance.PackageSize = "1"
            End If

            mBenifitsIssuance.OverrideReason = CType(cboReason.SelectedValue, String)
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub frmChecksEditFirst_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        mResourceManager = Nothing
    End Sub

#End Region

#Region " Private Methods "

    Private Sub LoadReasonList()

        Try
            '***REASON
            Dim reasons As New DictionaryListItems
            reasons = GetList(DictionaryCategoryEnum.OVERRIDE_REASONS, False, False)

            Dim item As New DictionaryListItem

            item.ExternalID = BlankValue
            item.Description = BlankValue

            ' The blank item lets the combo show and select "no reason".
            reasons.Add(item)

            ' Sorting after the add places the blank item by its SortValue among the dictionary
            ' reasons.
            reasons.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            With cboReason
                ' A fresh BindingContext keeps this combo's current position independent of any
                ' other control bound to the same list.
                .BindingContext = New BindingContext
                .DataSource = reasons
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
            End With

            cboReason.SelectedValue = BlankValue

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub ValidateControls()

        Dim rules As New Rules
        Dim PackageSize As String = BlankValue

        If radSizeFull.Checked Then
            PackageSize = "0"
        ElseIf radSizeOneHalf.Checked Then
            PackageSize = "2"
        ElseIf radSizeThreeQuarter.Checked Then
            PackageSize = "1"
        ElseIf radSizeOneQuarter.Checked Then
            PackageSize = "3"
        End If

        If Not (radSizeFull.Checked Or radSizeThreeQuarter.Checked _
            Or radSizeOneHalf.Checked Or radSizeOneQuarter.Checked) _
        Then
            ' The resource text's "{Control Label}" placeholder is replaced with the group box
            ' caption so the message names the field.
            rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", grpPackageSize.Text), "", grpPackageSize.Tag))
        End If

        ' A reason is required only when the size differs from OrigPackageSize. For example, if
        ' the original is "0" and One Half is checked, the size becomes "2", so a blank reason
        ' adds an error. Keeping "0" needs no reason.
        If cboReason.SelectedValue = BlankValue AndAlso Not PackageSize = mBenifitsIssuance.OrigPackageSize Then
            rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032).Replace("{Control Label}", lblReasonForEditing.Text), "", cboReason.Tag))
        End If

        ' All failures are collected first, so one exception reports every problem together.
        If rules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(rules)
        End If

    End Sub

#End Region

End Class
