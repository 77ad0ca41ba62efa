' Records the date a vendor attended a training occurrence. On load it sets the window title, icon
' and help topic from the occurrence type. In view-only mode it also fetches the saved record and
' shows its date read-only. On OK, Verify checks the date, then the form builds an attended item,
' sends it as XML to the vendor service, and replaces mOccurence with the follow-up activity the
' service returns.
Imports Wic.Common
Imports Wic.Windows.Common
Imports Wic.LocalCache.Dictionary
Imports Wic.ServiceAgents

Public Class frmTrainingAttendedDate
    Inherits WIC.Windows.Vendor.frmScheduledTrainingDate

#Region "Private variables"
    ''' <summary>
    ''' Set either when OK succeeds or when a view-only load fetches the saved record; read by
    ''' callers through TrainingAttendedItem.
    ''' </summary>
    Private mTrainingAttendedItem As Wic.Vendor.TrainingAttendedItem
#End Region

    Public Sub New(ByVal vendorInfo As Wic.Vendor.VendorInfo)
        ' The base form receives the vendor info before the designer controls are created.
        MyBase.New(vendorInfo)
        InitializeComponent()
    End Sub

#Region "Public Properties"
    Public Property TrainingAttendedItem() As Wic.Vendor.TrainingAttendedItem
        Get
            Return mTrainingAttendedItem
        End Get
        Set(ByVal Value As Wic.Vendor.TrainingAttendedItem)
            mTrainingAttendedItem = Value
        End Set
    End Property
#End Region

#Region "Privat methods"
    Private Sub Verify()
        ' Clearing earlier rules and highlights first means each OK press reports only problems
        ' with the current input.
        mBrokenRules.Clear()
        ClearHalo()
        ' An empty picker yields DBNull, so it is tested first and the later comparison with today
        ' only ever sees a real date.
        If uccTrainingDate.Value Is DBNull.Value Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", lblTrainingDate.Text), , uccTrainingDate.Tag)
        ElseIf uccTrainingDate.Value > DateTime.Today Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10126D).Replace("date entered", lblTrainingDate.Text + " entered"), , uccTrainingDate.Tag)
        End If

        Dim msg As String = String.Empty
        Dim TrainingTypeEnum As Integer
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Select Case mOccurence.Type
            Case 43
                TrainingTypeEnum = 2
            Case 39
                TrainingTypeEnum = 4
            Case 41
                TrainingTypeEnum = 1
            Case 45
                TrainingTypeEnum = 3
        End Select

        ' All rules are gathered before one exception is thrown, so the user sees every problem at
        ' once.
        If Not mBrokenRules.Count = 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub

    Protected Overrides Sub OnOk_Click()
        Try
            ' If Verify throws, nothing below runs, no save is attempted and mOccurence stays
            ' unchanged.
            Verify()
            mTrainingAttendedItem = New Wic.Vendor.TrainingAttendedItem
            mTrainingAttendedItem.IsEvent = mParentIsAnEvent
            mTrainingAttendedItem.TrainingId = Me.ParentId
            mTrainingAttendedItem.AttendedDate = uccTrainingDate.Value
            mTrainingAttendedItem.Attended = True
            mTrainingAttendedItem.TrainingType = mOccurence.Type
            mTrainingAttendedItem.VendorId = mOccurence.VendorId
            Dim translator As New DRALENIA.BPDS.DataAccess.Translator
            Dim msg As String = String.Empty
            ' toXML fills msg through its argument, and that string is the whole payload sent to
            ' the service.
            translator.toXML(mTrainingAttendedItem, msg)

            Dim msg2 As String = ServiceInstance.VendorServices().SaveTrainingAttended(msg)
            Dim newOccurence As New Wic.Vendor.FollowupActivity
            translator.fromXML(msg2, newOccurence)
            ' Swapping in the returned activity lets the caller read the occurrence as the service
            ' saved it.
            Me.mOccurence = newOccurence
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Protected Overrides Sub OnFormLoad()
        Dim rm As New Wic.Common.ResourceManager
        ' The title is the dictionary description of the occurrence type.
        Me.Text = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.DocumentType, mOccurence.Type, False)
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.VendorServices, HelpIntegration.MainExecutableModeEnum.Online)
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        ' Four type codes each choose an icon and help keyword; any other type keeps the default
        ' icon and sets no keyword.
        Select Case mOccurence.Type
            Case 39
                Me.Icon = rm.GetIcon(4099D)
                HelpProvider1.SetHelpKeyword(Me, "39800")
            Case 41
                Me.Icon = rm.GetIcon(4094D)
                HelpProvider1.SetHelpKeyword(Me, "21200")
            Case 43
                Me.Icon = rm.GetIcon(4096D)
                HelpProvider1.SetHelpKeyword(Me, "38700")
            Case 45
                Me.Icon = rm.GetIcon(4095D)
                HelpProvider1.SetHelpKeyword(Me, "21100")
        End Select
        ' In view-only mode OK is hidden and Close becomes the accept button, so Enter closes the
        ' form.
        If Me.IsViewOnly Then
            btnOK.Text = "&Print"
            btnCancel.Text = "Close"
            Me.AcceptButton = btnCancel
            btnOK.Enabled = False
            btnOK.Visible = False
            ' The saved record is looked up by occurrence id, and its date is shown in a disabled
            ' picker.
            Dim msg As String = ServiceInstance.VendorServices().GetTrainingAttended(mOccurence.OccurenceID)
            Dim translator As New DRALENIA.BPDS.DataAccess.Translator
            mTrainingAttendedItem = New Wic.Vendor.TrainingAttendedItem
            translator.fromXML(msg, mTrainingAttendedItem)
            uccTrainingDate.Value = mTrainingAttendedItem.AttendedDate
            uccTrainingDate.Enabled = False
            translator = Nothing
        End If
    End Sub

    Private Sub frmTrainingAttendedDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OnFormLoad()

    End Sub
#End Region

End Class
