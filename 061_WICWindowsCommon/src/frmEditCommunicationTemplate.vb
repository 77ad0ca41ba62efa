' Edits one communication template. On load, the form fetches the template's data by ID and fills
' the labels and text boxes, keeping the sender ID and description in fields because no control
' shows them. On OK, Verify checks the required fields and the sender address, and throws a
' FormVerificationException if any check fails. Otherwise the form rebuilds the data object from
' the controls and fields, serializes it to XML, saves it and sets DialogResult to OK. Errors in
' either handler go to HandleException with the form caption, and DialogResult is then not set.
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.LocalCache

Public Class frmEditCommunicationTemplate
  ''' <summary>
  ''' Filled on load and copied unchanged into the saved object; stays empty when the data is null
  ''' or not found.
  ''' </summary>
  Private mSenderDescription As String = ""
  ''' <summary>
  ''' Set only by the constructor; used both to fetch the template and to identify it on save.
  ''' </summary>
  Private mCommunicationTemplateID As Integer = 0
  ''' <summary>
  ''' Loaded value, or 0 when the database value is null, sent back on save.
  ''' </summary>
  Private mCommunicationSenderID As Integer = 0
  ''' <summary>
  ''' Replaced on each Verify call so rules from an earlier OK click do not pile up.
  ''' </summary>
  Private mBrokenRules As New DRALENIA.BPDS.Rules

  Private Sub Initialize()

  End Sub

#Region " EVENT HANDLERS "
  Public Sub New(ByVal CommunicationTemplateID As Integer)

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    mCommunicationTemplateID = CommunicationTemplateID
  End Sub


  Private Sub frmEditCommunicationTemplate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try
      Me.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.ChangePassword)

      ' set default value for email pattern
      Me.txtSentFrom.Pattern = BusinessRules.GetEmailPattern
      Me.txtSentFrom.MaxLength = 100

      ' Set the help file
      HelpProvider1.HelpNamespace = String.Concat(AppDomain.CurrentDomain.BaseDirectory, "..\help\Vendor.chm")
      HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
      HelpProvider1.SetHelpKeyword(Me, "18600")

      Dim oCommunicationData As WIC.Utilities.CommunicationData
      oCommunicationData = WIC.ServiceAgents.Instance.SystemServicesAgent.GetCommunicationData(mCommunicationTemplateID)

      ' When nothing comes back, the controls stay blank and Verify blocks saving until the
      ' required fields are typed in.
      If Not (oCommunicationData Is Nothing) Then
        With oCommunicationData
          ' Database nulls become empty strings, so the text and label controls never receive
          ' DBNull.
          Me.lblProcessNameVal.Text = IIf(IsDBNull(.ProcessName), "", .ProcessName)
          Me.lblSysNameValue.Text = IIf(IsDBNull(.SystemName), "", .SystemName)
          Me.lblFunctionNameVal.Text = IIf(IsDBNull(.FunctionName), "", .FunctionName)
          Me.txtSubject.Text = IIf(IsDBNull(.Subject), "", .Subject)
          Me.txtBody.Text = IIf(IsDBNull(.Body), "", .Body)
          Me.txtSentBy.Text = IIf(IsDBNull(.SenderName), "", .SenderName)
          Me.txtSentFrom.Text = IIf(IsDBNull(.SenderAddress), "", .SenderAddress)
          mCommunicationSenderID = IIf(IsDBNull(.CommunicationSenderID), 0, .CommunicationSenderID)
          mSenderDescription = IIf(IsDBNull(.SenderDescription), "", .SenderDescription)

        End With
      End If
    Catch ex As Exception
      HandleException(ex, Me.Text)
    End Try
  End Sub

  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    Try
      ' Throws when any rule is broken, which skips the save and sends control to the Catch below.
      Verify()
      Dim oCommunicationData As WIC.Utilities.CommunicationData
      Dim xmlStr As String = ""
      Dim strResult As String = ""
      Dim saveResult As String = ""
      oCommunicationData = New WIC.Utilities.CommunicationData()
      With oCommunicationData
        .SystemName = Me.lblSysNameValue.Text
        .ProcessName = Me.lblProcessNameVal.Text
        .FunctionName = Me.lblFunctionNameVal.Text
        .Subject = Me.txtSubject.Text.Trim()
        ' Body is sent as typed, without the trimming that is applied to the other text fields.
        .Body = Me.txtBody.Text
        .SenderName = Me.txtSentBy.Text.Trim()
        .SenderAddress = Me.txtSentFrom.Text.Trim()
        .SenderDescription = mSenderDescription
        .CommunicationTemplateID = mCommunicationTemplateID
        .CommunicationSenderID = mCommunicationSenderID
      End With
      xmlStr = WIC.Common.Utilities.FromObjectToXML(oCommunicationData)

      saveResult = WIC.ServiceAgents.ServiceInstance.SystemServices.SaveCommunicationData(xmlStr)

      strResult = CStr(WIC.Common.Utilities.FromXMLToObject(saveResult, GetType(String)))
      Me.DialogResult = DialogResult.OK
    Catch ex As Exception
      HandleException(ex, Me.Text)
    End Try
  End Sub
#End Region

#Region " HELPER METHODS "
  Private Sub Verify()
    Dim rm As New ResourceManager
    Try
      mBrokenRules = New DRALENIA.BPDS.Rules
      ClearHalo()

      If Me.txtSubject.Text.Trim().Length = 0 Then
        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, rm.GetString(ResourceManager.EditErrorMessagesTypeEnum.F1RequiredField).Replace("{Control Label}", "Subject"), "", Me.txtSubject.Tag)
      End If
      ' TextLength counts whitespace, so a body of only spaces passes this check, unlike the
      ' trimmed checks on the other fields.
      If Me.txtBody.TextLength = 0 Then
        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, rm.GetString(ResourceManager.EditErrorMessagesTypeEnum.F1RequiredField).Replace("{Control Label}", "Body"), "", Me.txtBody.Tag)
      End If
      If Me.txtSentBy.Text.Trim().Length = 0 Then
        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, rm.GetString(ResourceManager.EditErrorMessagesTypeEnum.F1RequiredField).Replace("{Control Label}", "Name"), "", Me.txtSentBy.Tag)
      End If
      ' The format check runs only on a non-empty address, so this field adds at most one message.
      If Me.txtSentFrom.Text.Trim().Length = 0 Then
        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, rm.GetString(ResourceManager.EditErrorMessagesTypeEnum.F1RequiredField).Replace("{Control Label}", "E-mail"), "", Me.txtSentFrom.Tag)
      ElseIf Not WIC.Common.Utilities.IsEmailAddressValid(Me.txtSentFrom.Text) Then
        mBrokenRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.InvalidEmail).Replace("{Control Label}", Me.lblSentFrom.Text), "", Me.txtSentFrom.Tag))
      End If

    Catch ex As Exception
      ' An error raised while checking becomes a rule, so Finally reports it as a verification
      ' failure.
      mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, ex.Message, "", "")
    Finally
      ' Runs after both the checks and the Catch, so one exception carries every collected rule.
      If mBrokenRules.Count > 0 Then
        Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
      End If
      rm = Nothing
    End Try

  End Sub
#End Region

End Class
