' Lets the user enter a county code, name and FIPS code, checks them, and saves the county through
' the system services, which send the stored record back as XML. The Load handler fills the boxes
' from SelectedCounty only in edit mode. btnOK_Click runs Verify, builds or updates the County,
' sends it, and on success replaces SelectedCounty with the county read from the reply before
' closing with OK. Any failure, including failed verification, goes to HandleException and leaves
' DialogResult unset, so the dialog stays open.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Utilities
Imports WIC.Windows.Common

''' <summary>
''' Adds or edits one county. FormMode and, for an edit, SelectedCounty are set before it is
''' shown; after OK SelectedCounty holds the county as saved. The county code is the key, so it
''' can be typed only when adding.
''' </summary>
Public Class frmUpdateCounty
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Declarations"

    Private mFormMode As FormModeTypeEnum
    Private mSelectedCounty As County
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Collects the rules broken during one Verify call; it is cleared at the start of each call so
    ''' messages from an earlier attempt do not carry over.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules

    Private Const FormTitleAddMode As String = "Add County"
    Private Const FormTitleEditMode As String = "Edit County"
    ''' <summary>
    ''' Used with Zero to left-pad the typed code, so "7" becomes "007" and "123" is unchanged;
    ''' PadLeft never shortens, so a longer entry is kept as typed.
    ''' </summary>
    Private Const MaxLengthForCountyCode As Integer = 3
    Private Const Zero As Char = "0"c

#End Region

#Region "Properties"

    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    Public Property SelectedCounty() As County
        Get
            Return mSelectedCounty
        End Get
        Set(ByVal Value As County)
            mSelectedCounty = Value
        End Set
    End Property

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Both boxes are required, and each uses the same resource message with its label put in for
    ''' {Control Label}. Every broken rule is gathered before a single exception is thrown, so the
    ''' user sees all problems at once.
    ''' </summary>
    Private Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()

        If txtCountyCode.Text.Trim.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10032D).Replace("{Control Label}", lblCountyCode.Text), "", CStr(txtCountyCode.Tag))
        End If
        If txtName.Text.Trim.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10032D).Replace("{Control Label}", lblName.Text), "", CStr(txtName.Tag))
        End If

        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub

    ''' <summary>
    ''' The state of the state office, from the first local state profile.
    ''' </summary>
    Private Shared Function GetStateCode() As String
        Dim states As New StateProfiles
        Dim localData As New WIC.LocalCache.LocalReferenceData
        localData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.StateProfile, WIC.Common.Mapping.StateProfileMapping.GetMappings, states, Nothing, False)
        ' If no state profile is cached, a new county gets an empty state code.
        If states.Count = 0 Then Return String.Empty
        Return states(0).StateCode
    End Function

#End Region

#Region "Form Event Handlers"

    Private Sub frmUpdateCounty_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"
        Try
            Me.Icon = mResourceManager.GetIcon(4127D)
            ' A missing county is handled as add mode even if FormMode says edit, so the form
            ' never reads from Nothing.
            If mFormMode = FormModeTypeEnum.Add OrElse mSelectedCounty Is Nothing Then
                Me.Text = FormTitleAddMode
            Else
                Me.Text = FormTitleEditMode
                txtCountyCode.Text = mSelectedCounty.CountyCode
                txtCountyCode.Enabled = False
                txtName.Text = mSelectedCounty.Name
                txtFipsCode.Text = mSelectedCounty.FipsCode
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim translator As New Translator
            Dim xml As String = String.Empty

            ' Verify throws on bad input, which skips the save and lands in the Catch with the
            ' dialog still open.
            Verify()

            ' In edit mode this is the caller's own object, so its fields change here before the
            ' save has succeeded.
            Dim county As County = mSelectedCounty
            If county Is Nothing Then
                county = New County
                ' Only a new county gets the state code; an edited county keeps the state it
                ' already had.
                county.StateCode = GetStateCode()
            End If
            ' Codes are kept zero-padded to their full length, as the county list shows them.
            county.CountyCode = txtCountyCode.Text.Trim.PadLeft(MaxLengthForCountyCode, Zero)
            county.Name = txtName.Text.Trim
            county.FipsCode = txtFipsCode.Text.Trim

            translator.toXML(county, xml)
            xml = WIC.ServiceAgents.ServiceInstance.SystemServices().SaveCounty(xml)
            ' A reply that mentions the PK_COUNTY key is treated as a duplicate code. The user is
            ' told, and Exit Sub leaves DialogResult unset, so the dialog stays open and a
            ' different code can be entered.
            If xml.IndexOf("PK_COUNTY") > 0 Then
                MsgBox("County already exists.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            ' The county is read back from the reply, so the caller gets the saved values.
            mSelectedCounty = New County
            translator.fromXML(xml, mSelectedCounty)

            ' Setting DialogResult closes the modal dialog and tells the caller that the save
            ' worked.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Control characters pass so that Backspace and similar keys still edit the text. One handler
    ''' serves both code boxes.
    ''' </summary>
    Private Sub txtCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCountyCode.KeyPress, txtFipsCode.KeyPress
        ' Codes are digits only.
        e.Handled = Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar))
    End Sub

#End Region

End Class
