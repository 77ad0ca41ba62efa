' Provides a dialog to add, edit or view one high risk volume score band, which has an effective
' date, a low amount, a high amount and a volume score. The mode, the band list and the selected
' band are set through properties, and the Load handler then fills the controls to suit the mode.
' Pressing OK first runs Verify, which gathers broken rules and throws. In add mode it then looks
' for an existing band with the same date and score and asks whether to replace it. It copies the
' entered values onto the band, saves it as XML through the system service, and reads the reply
' back into the same object. DialogResult is set to OK only when that reply carries no broken
' rules, and every failure goes to HandleException.
#Region " Imports Statements "
Imports WIC.Utilities
Imports DRALENIA.BPDS.Windows
Imports System.Windows.Forms
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.Common.Rule
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
#End Region

Public Class frmUpdateHighRiskVolumeScore
    Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region " Private Variables "
    ''' <summary>
    ''' Holds the band being edited or viewed. In add mode btnOK_Click replaces it with the matching
    ''' existing band or a new object, and after a save it holds the values the service returned.
    ''' </summary>
    Private mSelectedHighRiskVolumeScore As HighRiskVolumeScore
    ''' <summary>
    ''' Searched for a duplicate key when OK is pressed, so it must be set before OK is pressed in
    ''' add or edit mode, because the loop reads its Count.
    ''' </summary>
    Private mHighRiskVolumeScores As HighRiskVolumeScores
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Reused on every Verify call, which clears it first so rules from an earlier press do not
    ''' remain.
    ''' </summary>
    Private mbrokenRules As New Rules
    ''' <summary>
    ''' Decides the control state at load and whether OK saves anything; in any mode other than
    ''' AddMode or EditMode, pressing OK does nothing.
    ''' </summary>
    Private mFormMode As FormModeTypeEnum

    Private Const AddTitle As String = "Add High Risk Volume Score"
    Private Const EditTitle As String = "Edit High Risk Volume Score"

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Public Properites "
    Public Property HighRiskVolumeScores() As HighRiskVolumeScores
        Set(ByVal value As HighRiskVolumeScores)
            mHighRiskVolumeScores = value
        End Set
        Get
            Return mHighRiskVolumeScores
        End Get
    End Property

    'SelectedHighRiskVolumeScore
    Public Property SelectedHighRiskVolumeScore() As HighRiskVolumeScore
        Get
            Return mSelectedHighRiskVolumeScore
        End Get
        Set(ByVal value As HighRiskVolumeScore)
            mSelectedHighRiskVolumeScore = value
        End Set
    End Property

    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get

        Set(ByVal value As FormModeTypeEnum)
            mFormMode = value
        End Set
    End Property
#End Region

#Region " Private Methods "
    ''' <summary>
    ''' Edit and view modes disable the effective date and the volume score because together they
    ''' form the band key matched in btnOK_Click. View mode also locks both amounts and hides OK,
    ''' and add mode clears the fields and defaults the date to today.
    ''' </summary>
    Private Sub InitializeInterface()
        Try

            If mFormMode = FormModeTypeEnum.AddMode Then
                Text = AddTitle
                umeLowAmount.Text = String.Empty
                umeVolumeScore.Text = String.Empty
                umeHighAmount.Text = String.Empty
                uccEffectiveDate.Value = Date.Today
            Else
                Text = EditTitle
                ' Needs mSelectedHighRiskVolumeScore to be set; if it is Nothing, the resulting
                ' exception goes to HandleException and the fields stay as the designer left them.
                umeLowAmount.Text = CStr(mSelectedHighRiskVolumeScore.LowAmount)
                umeHighAmount.Text = CStr(mSelectedHighRiskVolumeScore.HighAmount)
                umeVolumeScore.Text = CStr(mSelectedHighRiskVolumeScore.VolumeScore)
                uccEffectiveDate.Value = mSelectedHighRiskVolumeScore.EffectiveDate
                uccEffectiveDate.Enabled = False
                umeVolumeScore.Enabled = False
                If mFormMode = FormModeTypeEnum.ViewMode Then
                    umeLowAmount.Enabled = False
                    umeHighAmount.Enabled = False
                    btnOK.Visible = False
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' This method handles the verification of this forms data.
    ''' </summary>
    ''' <remarks>
    ''' The method uses a try-catch block to exit if an error occurs.
    ''' If the verification process creates any broken rule objects
    ''' a FormVerificationException is thrown.  The form UI process
    ''' must handle this error.
    ''' </remarks>
    Private Sub Verify()
        Try
            'clear the list of broken rules before revalidating data
            mbrokenRules.Clear()

            ' Each required field adds message 10032 with its own label put in place of {Control
            ' Label}, and passes the control's Tag to the rule.
            If uccEffectiveDate.Value Is DBNull.Value Then
                mbrokenRules.Add(Rule.LevelTypeEnum.Error, _
                    mResourceManager.GetString(10032).Replace("{Control Label}", lblEffectiveDate.Text), _
                    String.Empty, CStr(uccEffectiveDate.Tag))
            End If
            If umeLowAmount.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw) = String.Empty Then
                mbrokenRules.Add(Rule.LevelTypeEnum.Error, _
                    mResourceManager.GetString(10032).Replace("{Control Label}", lblLowAmount.Text), _
                    String.Empty, CStr(umeLowAmount.Tag))
            End If
            If umeHighAmount.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw) = String.Empty Then
                mbrokenRules.Add(Rule.LevelTypeEnum.Error, _
                    mResourceManager.GetString(10032).Replace("{Control Label}", lblHighAmount.Text), _
                    String.Empty, CStr(umeHighAmount.Tag))
            End If
            If umeVolumeScore.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw) = String.Empty Then
                mbrokenRules.Add(Rule.LevelTypeEnum.Error, _
                    mResourceManager.GetString(10032).Replace("{Control Label}", lblVolumeScore.Text), _
                    String.Empty, CStr(umeVolumeScore.Tag))
            End If
            ' And binds tighter than AndAlso, so CInt runs only when both amounts are non-empty.
            ' For example, low 500 and high 200 gives 500 > 200 and adds rule 10557 against the
            ' high amount, while equal amounts pass.
            If umeLowAmount.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw) <> String.Empty _
               And umeHighAmount.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw) <> String.Empty _
               AndAlso CInt(umeLowAmount.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)) > CInt(umeHighAmount.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)) Then
                mbrokenRules.Add(Rule.LevelTypeEnum.Error, _
                    mResourceManager.GetString(10557).Replace("{Control Label}", lblHighAmount.Text), _
                    String.Empty, CStr(umeHighAmount.Tag))
            End If
            ' Only the raw texts "0" and "00" are rejected, so a zero score typed as one or two
            ' digits fails with message 10558.
            If umeVolumeScore.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Equals("0") _
                Or umeVolumeScore.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Equals("00") Then

                mbrokenRules.Add(Rule.LevelTypeEnum.Error, _
                    mResourceManager.GetString(10558).Replace("{Control Label}", lblVolumeScore.Text), _
                    String.Empty, CStr(umeVolumeScore.Tag))
            End If
            ' All rules are gathered before the throw so every problem is reported at once, and
            ' the rethrow hands the exception to the caller's handler before any save runs.
            If mbrokenRules.Count > 0 Then Throw New FormVerificationException(mbrokenRules)
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' The fields are filled here rather than in the constructor because the mode and band
    ''' properties can only be assigned after New returns.
    ''' </summary>
    Private Sub frmUpdateHighRiskVolumeScore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Cursor = Cursors.WaitCursor
        Try
            Dim resourceManager As New ResourceManager
            Me.Icon = resourceManager.GetIcon(4127)
            InitializeInterface()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            'restore the cursor
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Cursor = Cursors.WaitCursor
        Dim x As Integer
        Dim alreadyExists As Boolean
        Dim retXml As String
        Dim translator As New Translator
        Dim xmlHighRiskVolumeScore As String = String.Empty
        Dim resourceManager As New ResourceManager
        Try


            ' Verify data entered on the form
            If (mFormMode = FormModeTypeEnum.AddMode Or mFormMode = FormModeTypeEnum.EditMode) Then
                ' Any broken rule throws here, which jumps to HandleException with nothing saved
                ' and the dialog left open.
                Verify()

                ' In add mode a band replaced on an earlier press is not reused for another key.
                If mFormMode = FormModeTypeEnum.AddMode Then mSelectedHighRiskVolumeScore = Nothing
                ' Bands match on effective date and volume score together. For example, an add
                ' dated today with score 5 matches an existing band dated today with score 5,
                ' whatever its amounts. In edit mode a match changes nothing, and the selected
                ' band itself is saved.
                For x = 0 To mHighRiskVolumeScores.Count - 1
                    If mHighRiskVolumeScores(x).EffectiveDate = uccEffectiveDate.Value _
                            And mHighRiskVolumeScores(x).VolumeScore = umeVolumeScore.Value Then
                        alreadyExists = True
                        If mFormMode = FormModeTypeEnum.AddMode Then
                            ' Replacing saves the new amounts onto the existing band, which has
                            ' the same key, so a failed save leaves it as it was. Answering No
                            ' closes the dialog as cancelled without saving anything.
                            If MsgBox(resourceManager.GetString(10567), _
                                  MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo, _
                                  Me.Text) = MsgBoxResult.Yes Then
                                mSelectedHighRiskVolumeScore = mHighRiskVolumeScores(x)
                            Else
                                DialogResult = DialogResult.Cancel
                                Exit Sub
                            End If
                        End If
                        ' Stops at the first match, since a band key occurs only once.
                        Exit For
                    End If
                Next x
                ' Reached in add mode when nothing matched, giving a fresh object; in edit mode
                ' the selected band is kept.
                If mSelectedHighRiskVolumeScore Is Nothing Then mSelectedHighRiskVolumeScore = New HighRiskVolumeScore

                With mSelectedHighRiskVolumeScore
                    .EffectiveDate = CDate(uccEffectiveDate.Value)
                    ' Verify has already ensured that none of these raw texts is empty before CDec
                    ' converts them.
                    .LowAmount = CDec(umeLowAmount.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw))
                    .HighAmount = CDec(umeHighAmount.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw))
                    .VolumeScore = CDec(umeVolumeScore.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw))
                End With

                ' toXML fills xmlHighRiskVolumeScore by reference. The service returns the saved
                ' band as XML, and fromXML loads it back into the same object, so values set by
                ' the server and any rules it reports appear here.
                translator.toXML(mSelectedHighRiskVolumeScore, xmlHighRiskVolumeScore)
                retXml = ServiceInstance.SystemServices().SaveHighRiskVolumeScore(xmlHighRiskVolumeScore)
                translator.fromXML(retXml, CType(mSelectedHighRiskVolumeScore, BusinessObject))

                ' Server-side rule failures are raised the same way as form rules, so
                ' HandleException reports them and the dialog stays open.
                If mSelectedHighRiskVolumeScore.BrokenRules.Count > 0 Then _
                        Throw New FormVerificationException(mSelectedHighRiskVolumeScore.BrokenRules)


                ' Setting DialogResult on a modal form closes it and returns OK to the code that
                ' showed it.
                DialogResult = DialogResult.OK

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            'restore the cursor
            Cursor = Cursors.Default
        End Try
    End Sub

    'btnCancel_Click
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Try
            ' Disposing closes the form without setting a DialogResult, so nothing is saved.
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

End Class
