''' <summary>
''' System Outputs › Labels: address labels for the households of the chosen clinics whose members
''' are in the chosen WIC categories, on the chosen label stock, sent to the chosen destination
''' (the printer is the label printer chosen in the address-label options).
''' </summary>
Public Class frmGenerateLabels

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Properties "

    ''' <summary>
    ''' The chosen WIC category codes (e.g. "P", "B"), in list order.
    ''' </summary>
    Public ReadOnly Property SelectedWicCategories() As String()
        Get
            Dim categories As New List(Of String)
            For Each item As Object In lstWicCategory.SelectedItems
                Dim status As WIC.Common.WicStatus = TryCast(item, WIC.Common.WicStatus)
                If status IsNot Nothing Then categories.Add(status.WicStatusCode)
            Next
            Return categories.ToArray()
        End Get
    End Property

    ''' <summary>
    ''' The chosen clinics' ids.
    ''' </summary>
    Public ReadOnly Property SelectedClinicIds() As String()
        Get
            Dim ids As String = CtlAvailableClinics.SelectedClinicIds()
            If ids.Length = 0 Then Return New String() {}
            Return ids.Split(","c)
        End Get
    End Property

#End Region

#Region " Overrides "

    ''' <summary>
    ''' At least one clinic, one WIC category and a label stock must be chosen.
    ''' </summary>
    Public Overrides Sub Verify()
        Dim lRules As New DRALENIA.BPDS.Rules

        ClearHalo()

        If SelectedClinicIds.Length = 0 Then
            lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(10122D).Replace("{Control Label}", CtlAvailableClinics.grpServiceSite.Text), String.Empty, CStr(CtlAvailableClinics.Tag))
        End If
        If SelectedWicCategories.Length = 0 Then
            lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(10122D).Replace("{Control Label}", grpWicCategory.Text), String.Empty, CStr(lstWicCategory.Tag))
        End If
        If CtlAddressLabels.LabelType.Length = 0 Then
            lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(10122D).Replace("{Control Label}", CtlAddressLabels.lblLabelType.Text), String.Empty, CStr(CtlAddressLabels.cboLabelType.Tag))
        End If

        If lRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(lRules)
        End If
    End Sub

    ''' <summary>
    ''' Generates the labels once the entries are complete and closes with OK.
    ''' </summary>
    Public Overrides Sub OnOK_Click()
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()
            If GenerateLabels() Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' Reads the household address labels of the chosen clinics and categories and sends them to
    ''' the chosen destination. Blank labels are put first so printing starts at the chosen
    ''' position on a partly used sheet. Returns False (after a message) when there are none.
    ''' </summary>
    Private Function GenerateLabels() As Boolean
        Dim labels As WIC.Participant.HouseholdAddressLabels = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetHouseholdAddressLabels(SelectedClinicIds, SelectedWicCategories)

        If labels Is Nothing OrElse labels.Count = 0 Then
            MsgBox(WIC.Common.ResourceManager.GetString(10204D), MsgBoxStyle.Exclamation, Me.Text)
            Return False
        End If

        For blank As Integer = 1 To CtlAddressLabels.StartingLabelPosition - 1
            labels.Insert(0, New WIC.Participant.HouseholdAddressLabel)
        Next

        Dim labelType As WIC.Common.AddressLabelSettings.lteLabelTypeEnumType = CType([Enum].Parse(GetType(WIC.Common.AddressLabelSettings.lteLabelTypeEnumType), CtlAddressLabels.LabelType), WIC.Common.AddressLabelSettings.lteLabelTypeEnumType)
        Dim parameters() As WIC.Reporting.IReportParameter = New WIC.Reporting.IReportParameter() _
            {New WIC.Reporting.ReportParameter("parReportName", WIC.LocalCache.BusinessRules.GetReportHeading())}
        Dim definition As New HouseholdAddressLabelsReportDefinition(labels, parameters, labelType)

        Select Case ReportDestination
            Case WIC.Reporting.OutputDestination.Printer
                Dim settings As New WIC.Windows.Reporting.PrintSettings
                settings.PaperOrientation = WIC.Reporting.PaperOrientation.Portrait
                settings.PrinterName = CtlAddressLabels.SelectedPrinter
                settings.Copies = 1
                Dim engine As New WIC.Windows.Reporting.ReportEngine
                engine.CreateReport(definition, CType(settings, WIC.Windows.Reporting.IPrintSettings))
            Case WIC.Reporting.OutputDestination.File
                WIC.Windows.Reporting.ReportManager.SendReportToFile(definition)
            Case Else
                WIC.Windows.Reporting.ReportManager.SendReportToViewer(definition)
        End Select

        If CtlAddressLabels.PauseAfterPrintingLabels Then
            MsgBox(WIC.Common.ResourceManager.GetString(10588D))
        End If
        Return True
    End Function

#End Region

#Region " Events "

    Private Sub frmGenerateLabels_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If DesignMode Then Return
        Try
            ' Labels are the only output here, so their options are always on.
            CtlAddressLabels.chkGenerateLabelsFirst.Checked = True
            CtlAddressLabels.chkGenerateLabelsFirst.Visible = False

            ' The state office chooses among every agency's clinics; elsewhere the user's agency's.
            If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.State Then
                CtlAvailableClinics.LoadLocalClinics()
            Else
                CtlAvailableClinics.LoadLocalClinics(WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId)
            End If
            WIC.LocalCache.ReferenceDictionary.WicStatus.Load(lstWicCategory)
            lstWicCategory.ClearSelected()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

End Class
