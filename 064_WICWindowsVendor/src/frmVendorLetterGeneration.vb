' Lets the user pick a vendor letter type and description for the vendor ids the caller supplies,
' then either sends the letters or hands the choice back to the caller. The caller sets
' SelectedVendorIds and IsPrintGroupLetter before the form loads, because Load fetches the letter
' types from the vendor service and filters them by that mode. On OK, Verify checks the inputs. In
' group mode each vendor's info is fetched and passed to a frmSendLetters dialog, whose progress
' events drive this form's progress bar. Otherwise the chosen letter id and text are stored for
' the caller to read after DialogResult OK.
Imports DRALENIA.BPDS.Windows
Imports Wic.Common
Imports Wic.LocalCache
Imports Wic.Windows.Common
Imports Wic.Windows.FoodInstruments
Imports Wic.Vendor
Imports Wic.ServiceAgents


Public Class frmVendorLetterGeneration
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Letter type id chosen in single mode, or 0 when the letter was sent outside the system.
    ''' </summary>
    Private mSelectedVendorLetterId As Integer
    ''' <summary>
    ''' Vendor ids from the caller; OK reports an error when this is empty, and group mode reads
    ''' each element as a String.
    ''' </summary>
    Private mSelectedVendorIds As New ArrayList
    ''' <summary>
    ''' Selects group mode (send letters through frmSendLetters) or single mode (just return the
    ''' selection), and also which letter type filter LoadLetterToSend applies, so it must be set
    ''' before Load.
    ''' </summary>
    Private mIsPrintGroupLetter As Boolean
    ''' <summary>
    ''' Returned in single mode: the chosen letter's description, or the checkbox caption when sent
    ''' outside the system.
    ''' </summary>
    Private mSelectedVendorLetterText As String
    ''' <summary>
    ''' Declared WithEvents so mSendLetters_ProgressChanged receives its events; it is only
    ''' non-Nothing while btnOK_Click is showing the send dialog.
    ''' </summary>
    Private WithEvents mSendLetters As frmSendLetters

    Private Const Enrolled As String = "3"

#Region "Properties"
    Public Property SelectedVendorLetterText() As String
        Get
            Return mSelectedVendorLetterText
        End Get
        Set(ByVal Value As String)
            mSelectedVendorLetterText = Value
        End Set
    End Property

    Public Property SelectedVendorLetterId() As Integer
        Get
            Return mSelectedVendorLetterId
        End Get
        Set(ByVal Value As Integer)
            mSelectedVendorLetterId = Value
        End Set
    End Property

    ''' <summary>
    ''' Passes straight through to the description text box, so a caller can preset it before
    ''' showing and read it afterwards.
    ''' </summary>
    Public Property LetterDescription() As String
        Get
            Return Me.txtDescription.Text
        End Get
        Set(ByVal Value As String)
            Me.txtDescription.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter keeps the caller's list reference, so later changes to that list are seen here.
    ''' </summary>
    Public Property SelectedVendorIds() As ArrayList
        Get
            Return mSelectedVendorIds
        End Get
        Set(ByVal Value As ArrayList)
            mSelectedVendorIds = Value
        End Set
    End Property

    Public Property IsPrintGroupLetter() As Boolean
        Get
            Return mIsPrintGroupLetter
        End Get
        Set(ByVal Value As Boolean)
            mIsPrintGroupLetter = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The title comes from the dictionary's screen titles for the letter-sent occurrence type.
    ''' </summary>
    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.Text = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.SCREEN_TITLES, OccurenceTypeEnum.LetterSent, True)
        Me.Icon = ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.Vendor, ResourceManager.IconDimension._16x16)
    End Sub


#Region "Private Methods"
    Private Sub Initialize()
        Try
            Call LoadLetterToSend()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Fills lstLetterToSend with the permitted letter types, sorted by description, with nothing
    ''' selected.
    ''' </summary>
    Private Sub LoadLetterToSend()
        Dim oVendorLetterTypes As New VendorLetterTypes
        Dim oVendorLetterTypesFinal As New VendorLetterTypes
        Dim oTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            Dim xmlVendorLetterTypes As String
            ' The service returns the letter types as XML, which the translator fills into
            ' oVendorLetterTypes.
            xmlVendorLetterTypes = ServiceAgents.ServiceInstance.VendorServices().GetVendorLetterTypes()

            Call oTranslator.fromXML(xmlVendorLetterTypes, oVendorLetterTypes)

            ' Group mode admits the same ids as single mode plus 120, 123 and 124; for example a
            ' type with id 123 appears only in group mode, and any id in neither list is dropped.
            If mIsPrintGroupLetter Then
                For Each oVendorLetterType As VendorLetterType In oVendorLetterTypes
                    If oVendorLetterType.LetterTypeId = 1 _
                    Or oVendorLetterType.LetterTypeId = 2 _
                    Or oVendorLetterType.LetterTypeId = 3 _
                    Or oVendorLetterType.LetterTypeId = 4 _
                    Or oVendorLetterType.LetterTypeId = 5 _
                    Or oVendorLetterType.LetterTypeId = 6 _
                    Or oVendorLetterType.LetterTypeId = 43 _
                    Or oVendorLetterType.LetterTypeId = 80 _
                    Or oVendorLetterType.LetterTypeId = 22 _
                    Or oVendorLetterType.LetterTypeId = 102 _
                    Or oVendorLetterType.LetterTypeId = 120 _
                    Or oVendorLetterType.LetterTypeId = 123 _
                    Or oVendorLetterType.LetterTypeId = 124 _
                    Or oVendorLetterType.LetterTypeId = 125 _
                    Or oVendorLetterType.LetterTypeId = 127 _
                    Or oVendorLetterType.LetterTypeId = 130 Then
                        oVendorLetterTypesFinal.Add(oVendorLetterType)
                    End If
                Next
            Else
                For Each oVendorLetterType As VendorLetterType In oVendorLetterTypes
                    If oVendorLetterType.LetterTypeId = 1 _
                    Or oVendorLetterType.LetterTypeId = 2 _
                    Or oVendorLetterType.LetterTypeId = 3 _
                    Or oVendorLetterType.LetterTypeId = 4 _
                    Or oVendorLetterType.LetterTypeId = 5 _
                    Or oVendorLetterType.LetterTypeId = 6 _
                    Or oVendorLetterType.LetterTypeId = 22 _
                    Or oVendorLetterType.LetterTypeId = 43 _
                    Or oVendorLetterType.LetterTypeId = 80 _
                    Or oVendorLetterType.LetterTypeId = 125 _
                    Or oVendorLetterType.LetterTypeId = 102 _
                    Or oVendorLetterType.LetterTypeId = 127 _
                    Or oVendorLetterType.LetterTypeId = 130 Then
                        oVendorLetterTypesFinal.Add(oVendorLetterType)
                    End If
                Next
            End If

            ' Sorting by description gives an alphabetical list whatever order the service
            ' returned.
            oVendorLetterTypesFinal.Sort("LetterDescription", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            With lstLetterToSend
                ' A fresh BindingContext gives the list its own currency manager for this
                ' collection.
                .BindingContext = New BindingContext
                .DataSource = oVendorLetterTypesFinal
                .ValueMember = "LetterTypeId"
                .DisplayMember = "LetterDescription"
                ' Starting with no selection forces the user to choose; Verify flags an empty
                ' selection while the list is enabled.
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            Throw ex
        Finally
            ' Clearing these locals does not empty the list, whose DataSource still refers to the
            ' final collection.
            oVendorLetterTypes = Nothing
            oVendorLetterTypesFinal = Nothing
            oTranslator = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Collects every input error as a rule and throws one FormVerificationException carrying them
    ''' all, so the caller's handler can show them together.
    ''' </summary>
    Private Sub Verify()
        Dim oResourceManager As New Wic.Common.ResourceManager()
        Dim oRules As New DRALENIA.BPDS.Rules()
        Try
            oRules.Clear()

            ' Previous error markers are cleared first so only the current problems are flagged.
            Call Me.ClearHalo()

            ' Trim makes a whitespace-only description count as empty.
            If Me.txtDescription.Text.Trim = String.Empty Then
                Call oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, oResourceManager.GetString(10024).Replace("{Control Label}", Me.lblDescription.Text), "", "Description")
            End If

            ' When the outside-system checkbox is checked the list is disabled and no selection is
            ' required.
            If lstLetterToSend.Enabled Then
                If Me.lstLetterToSend.SelectedItems.Count = 0 Then
                    Call oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, oResourceManager.GetString(10122).Replace("{Control Label}", Me.grpLetterToSend.Text), "", "LetterToSend")
                End If
            End If


        Catch ex As Exception

            ' An unexpected error becomes an error rule, so it still surfaces through the
            ' verification exception.
            Call oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message)

        Finally
            ' Throwing from Finally happens after both checks, so both errors are reported at once
            ' when both apply.
            If oRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(oRules)
            End If
            oRules = Nothing
            oResourceManager = Nothing
        End Try
    End Sub
#End Region

#Region "Event Handlers"
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Verify throws on bad input, which jumps to HandleException without setting
            ' DialogResult, so the form stays open.
            Verify()
            Dim strMessage As String = String.Empty
            Dim strXMLVendorInfo As String
            Dim oVendorInfos As VendorInfos
            If mSelectedVendorIds.Count > 0 Then
                If IsPrintGroupLetter Then
                    Try
                        oVendorInfos = New VendorInfos
                        ' Makes one service call per vendor id and deserializes each XML reply
                        ' into a VendorInfo.
                        For Each strVendorId As String In mSelectedVendorIds
                            strXMLVendorInfo = ServiceAgents.ServiceInstance.VendorServices().GetVendorInfo(strVendorId)

                            Dim oVendorInfo As New VendorInfo()
                            oVendorInfo = Wic.Common.Utilities.FromXMLToObject(strXMLVendorInfo, oVendorInfo.GetType)

                            oVendorInfos.Add(oVendorInfo)
                        Next

                        If Me.chkLetterSentOutsideSystem.Checked Then
                            ' Letter id 0 is passed when the letter was sent outside the system;
                            ' otherwise the selected LetterTypeId is cast to VendorLetterTypeEnum
                            ' and converted with GetHashCode.
                            mSendLetters = New frmSendLetters(oVendorInfos, 0, String.Empty, Me.txtDescription.Text)
                            ' This form's DialogResult takes the send dialog's result, so it
                            ' closes with the same outcome.
                            Me.DialogResult = mSendLetters.ShowDialog()
                        Else
                            mSendLetters = New frmSendLetters(oVendorInfos, CType(Me.lstLetterToSend.SelectedValue, VendorLetterTypeEnum).GetHashCode(), String.Empty, Me.txtDescription.Text)
                            Me.DialogResult = mSendLetters.ShowDialog()
                        End If
                    Finally
                        ' Runs even if a vendor lookup fails; setting the WithEvents field to
                        ' Nothing also unhooks its ProgressChanged handler.
                        If Not mSendLetters Is Nothing Then
                            mSendLetters.Dispose()
                            mSendLetters = Nothing
                        End If
                    End Try
                Else
                    If Me.chkLetterSentOutsideSystem.Checked Then
                        ' Outside the system, the checkbox caption serves as the letter text and
                        ' the id is 0.
                        mSelectedVendorLetterText = Me.chkLetterSentOutsideSystem.Text
                        SelectedVendorLetterId = 0
                    Else
                        mSelectedVendorLetterText = CType(Me.lstLetterToSend.SelectedItem, VendorLetterType).LetterDescription
                        ' SelectedValue is the LetterTypeId because ValueMember was set to it in
                        ' LoadLetterToSend.
                        SelectedVendorLetterId = Me.lstLetterToSend.SelectedValue
                    End If
                    ' Setting DialogResult closes the modal form; the caller then reads
                    ' SelectedVendorLetterId and SelectedVendorLetterText.
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End If
            Else
                RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ResourceManager.GetString(10039))
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Hides the progress controls the progress handler may have shown, whatever the
            ' outcome.
            Me.Cursor = Cursors.Default
            Me.lblProgressStatus.Visible = False
            Me.ProgressBar1.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Sets up context help and then loads the letter types; if loading fails the error is shown
    ''' and the form stays open with an empty list.
    ''' </summary>
    Private Sub frmVendorLetterGeneration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICWindows, HelpIntegration.MainExecutableModeEnum.Windows)
            Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "38300")

            Initialize()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub chkLetterSentOutsideSystem_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLetterSentOutsideSystem.CheckedChanged
        Try
            ' Checking the box disables the list, and the selection is cleared in both directions
            ' so a stale choice never carries over.
            Me.lstLetterToSend.Enabled = Not Me.chkLetterSentOutsideSystem.Checked

            Me.lstLetterToSend.SelectedIndex = -1
            Me.lstLetterToSend.SelectedIndex = -1
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub mSendLetters_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles mSendLetters.ProgressChanged
        Try
            Try
                ' Setting Value throws if the percentage is outside the bar's range; the inner
                ' Catch then hides the progress controls.
                Me.ProgressBar1.Value = e.ProgressPercentage
                ' At 0 percent with user state, the progress controls are shown and the send
                ' dialog is hidden while sending runs.
                If e.ProgressPercentage = 0 Then
                    If Not e.UserState Is Nothing Then
                        Me.lblProgressStatus.Visible = True
                        Me.ProgressBar1.Visible = True
                        mSendLetters.Visible = False
                        Me.Invalidate(Me.Bounds)
                    End If
                ElseIf e.ProgressPercentage = 100 Then
                    ' At 100 percent with user state, the progress controls are hidden again.
                    If Not e.UserState Is Nothing Then
                        Me.lblProgressStatus.Visible = False
                        Me.ProgressBar1.Visible = False
                    End If
                End If
            Catch exProgress As Exception
                Me.lblProgressStatus.Visible = False
                Me.ProgressBar1.Visible = False
            End Try
            ' Lets pending window messages run so the bar and label repaint between progress
            ' reports.
            Application.DoEvents()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
#End Region

End Class
