Imports System.Windows.Forms
Imports WIC.Windows.Common
Imports DRALENIA.BPDS.Common
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS
Imports WIC

''' <summary>
''' Edits one threshold value. Callers must set RiskFactorId, SelectedRiskFactorThreshold and
''' RiskFactorReference before showing the form, because Load reads the threshold and OK reads the
''' reference for weight.
''' </summary>
Public Class frmUpdateThresholdFormula

#Region "Private Members"

    Private mResourceManager As New WIC.Common.ResourceManager
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mUtil As WIC.Common.Utilities
    Private mSelectedRiskFactorThreshold As WIC.Participant.RiskFactorThreshold

#End Region

#Region " Constants "

    Private Const EnterKey As String = "13"

#End Region

#Region " Private Class Variables "


    Private mRiskFactorId As Integer
    Private mRiskFactorReference As WIC.Participant.RiskFactorReference


#End Region

#Region "Public Properties"

    Public Property RiskFactorId As Integer
        Get
            Return mRiskFactorId
        End Get
        Set(ByVal value As Integer)
            mRiskFactorId = value
        End Set
    End Property

    Public Property SelectedRiskFactorThreshold() As WIC.Participant.RiskFactorThreshold
        Get
            Return mSelectedRiskFactorThreshold
        End Get
        Set(ByVal Value As WIC.Participant.RiskFactorThreshold)
            mSelectedRiskFactorThreshold = Value
        End Set
    End Property

    Public Property RiskFactorReference() As WIC.Participant.RiskFactorReference
        Get
            Return mRiskFactorReference
        End Get
        Set(ByVal Value As WIC.Participant.RiskFactorReference)
            mRiskFactorReference = Value
        End Set
    End Property

#End Region

#Region " Private Methods "

    Private Sub Initialize()

        Me.Icon = mResourceManager.GetIcon(4127D)
        Me.Text = "Edit Threshold Field Value"

        lblFieldName.Text = mSelectedRiskFactorThreshold.FieldName & " " & mSelectedRiskFactorThreshold.Operator

        'WIC-2185. Modified the input mask to accept the WHO values. This is done to get rid of
        '         the 'Invalid Entry' problem when the WHO values are <1 and valid (e.g. 0.78)
        Select Case mRiskFactorId
            ' Every branch replaces the designer mask, so the input format depends only on
            ' RiskFactorId.
            Case 101                'Height lb
                umeFieldValue.InputMask = "{double:9.4}"
            Case 111                'Height In
                umeFieldValue.InputMask = "{double:9.4}"
            Case 201                'BFHospGE4DaysPostPartum
                umeFieldValue.InputMask = "{double:9.4}"
            ' These ids keep the designer mask but edit as Integer, with literals included in the
            ' displayed value.
            Case 131, 133           'Dependant Infant
                umeFieldValue.EditAs = Infragistics.Win.UltraWinMaskedEdit.EditAsType.Integer
                umeFieldValue.DisplayMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.IncludeLiterals
                umeFieldValue.FormatString = "###,###,##0.####"
            Case 132                'Headtilt
                umeFieldValue.InputMask = "-nnnnnnnnn"
            Case 103, 115, 121      'Weight, WeightForHeight, BMI
                ' Allows up to three integer digits and one decimal, for example 999.9.
                umeFieldValue.InputMask = "{double:3.1}"        'WIC-2330 Fix the input mask
            Case Else
                umeFieldValue.InputMask = "nnnnnnnnn"
        End Select

        'WIC-2330 Correct the field for the Weight, WeightForHeight, and BMI
        '         Added the BMI (121) risk factors also to the mix
        If (mRiskFactorId = 103 Or mRiskFactorId = 121 Or mRiskFactorId = 115) Then
            umeFieldValue.Value = mSelectedRiskFactorThreshold.WHOFieldValue
        Else
            umeFieldValue.Value = mSelectedRiskFactorThreshold.FieldValue
        End If

        lblFieldUnits.Text = mSelectedRiskFactorThreshold.FieldUnits

    End Sub

#End Region

#Region " Event Handlers "

    Private Sub frmUpdateThresholdFormula_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The Finally block restores the cursor even if Initialize throws.
        Me.Cursor = Cursors.WaitCursor

        Try
            Me.Icon = mResourceManager.GetIcon(4127D)
            Initialize()

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Try
            'WIC-2330 added mRiskFactorId = 121 in the check below
            'This method handles both FieldValue and WHOFieldValue. Until WIC-1759??
            'mSelectedRiskFactorThreshold.FieldValue contains the threshold - formatted for end-user
            'mSelectedRiskFactorThreshold.WHOFieldValue contains the threshold - UNformatted for the grading algorithm
            If (mRiskFactorId = 121 Or mRiskFactorId = 115) Then 'height for weight or BMI
                mSelectedRiskFactorThreshold.WHOFieldValue = umeFieldValue.Value
            ElseIf (mRiskFactorId = 103) Then 'Weight
                ' For weight the target field depends on the participant. Status "I" saves to
                ' WHOFieldValue, and so does status "C" with age category "1". Any other
                ' participant saves to FieldValue.
                If mRiskFactorReference.WicStatusCode = "I" Then
                    'WIC-2330 - only for infants and children ages > 2 years
                    mSelectedRiskFactorThreshold.WHOFieldValue = umeFieldValue.Value

                ElseIf mRiskFactorReference.WicStatusCode = "C" Then
                    If mRiskFactorReference.AgeCategoryCode = "1" Then
                        'WIC-2330. Threshold value will be used for Grading for all
                        'Participant WICStatuscode = 'C' and ageCategoryCode = '1'
                        mSelectedRiskFactorThreshold.WHOFieldValue = umeFieldValue.Value
                    Else
                        mSelectedRiskFactorThreshold.FieldValue = umeFieldValue.Value
                    End If
                Else
                    mSelectedRiskFactorThreshold.FieldValue = umeFieldValue.Value
                End If
            Else
                mSelectedRiskFactorThreshold.FieldValue = umeFieldValue.Value
            End If

            Dim strXML As String = String.Empty
            Dim translator As New Translator

            translator.toXML(mSelectedRiskFactorThreshold, strXML)
            ' The service returns the saved threshold as XML. Reading it back refreshes the
            ' caller's object with what was stored.
            strXML = WIC.ServiceAgents.ServiceInstance.ParticipantServices.SaveRiskFactorThreshold(strXML)
            translator.fromXML(strXML, mSelectedRiskFactorThreshold)

            ' This is set only after a successful save. If the save throws, the dialog stays open
            ' and the value is not saved.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK


        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Try

            ' btnCancel is also the form's CancelButton, so Esc closes the dialog with Cancel as
            ' well.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        End Try

    End Sub

    Private Sub txtbxFieldValue_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)


        Try
            'If the user presses the enter key, perform the click event of the ok button
            If Asc(e.KeyChar) = EnterKey Then
                btnOK.PerformClick()
            End If

            ' Check to see if the number entered is valid. 
            e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)

        End Try

    End Sub

#End Region


End Class
