''' <summary>
''' Entry point of the vendor alert screens (VendorList and VendorFolder call Display and Manage)
''' and the store the three alert forms read and write through. Alerts go to the VendorAlertService
''' web service when the session is online and to the local VendorAlertDataManager otherwise; an
''' alert travels to either as the XML of its Data.
''' </summary>
Public NotInheritable Class Alert

#Region "Data Structure"

    ''' <summary>
    ''' One alert, with the same fields (and so the same XML elements) as the data manager's own
    ''' structure. AlertType is 1 for vendor only, 2 for corporate and 3 for violation.
    ''' </summary>
    Public Structure Data
        Public AlertID As Integer
        Public ActiveDate As String
        Public AlertType As Integer
        Public IsHidden As String
        Public Description As String
        Public VendorID As String
        Public CorporateParentID As Nullable(Of Integer)
        Public CreateUserID As String
        Public CreateDttm As Date
        Public ModifyUserID As String
        Public ModifyDttm As Date

        Public Sub New(ByVal vendorID As String)
            Me.VendorID = vendorID
        End Sub
    End Structure

#End Region

    Private Sub New()
    End Sub

#Region "Screens"

    ''' <summary>
    ''' Shows the vendor's due alerts (not hidden, active today or earlier), of the given type or of
    ''' every type when alertType is Nothing. Nothing is shown when there are none.
    ''' </summary>
    Public Shared Sub Display(ByVal vendorID As String, ByVal tradeName As String, ByVal stampNumber As String, ByVal corporateParentID As Integer, Optional ByVal alertType As Nullable(Of Integer) = Nothing)
        If GetOverdueAlertData(vendorID, alertType).Rows.Count = 0 Then Exit Sub

        Using display As New frmVendorAlertsDisplay(vendorID, alertType)
            display.TradeName = tradeName
            display.StampNumber = stampNumber
            display.CorporateParentID = corporateParentID
            display.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Opens the list where the vendor's alerts are added, edited and deleted.
    ''' </summary>
    Public Shared Sub Manage(ByVal vendorID As String, ByVal tradeName As String, ByVal stampNumber As String, ByVal corporateParentID As Integer)
        Using alerts As New frmVendorAlerts(vendorID)
            alerts.TradeName = tradeName
            alerts.StampNumber = stampNumber
            alerts.CorporateParentID = corporateParentID
            alerts.ShowDialog()
        End Using
    End Sub

#End Region

#Region "Data"

    ''' <summary>
    ''' Every alert of the vendor, hidden ones included, oldest first.
    ''' </summary>
    Public Shared Function GetAlertData(ByVal vendorID As String) As DataTable
        If IsOnLine() Then
            Return WIC.ServiceAgents.ServiceInstance.VendorAlertService().GetAlertData(vendorID).Tables(0)
        Else
            Return New WIC.Vendor.VendorAlertDataManager().GetAlertData(vendorID).Tables(0)
        End If
    End Function

    Public Shared Function GetOverdueAlertData(ByVal vendorID As String, ByVal alertType As Nullable(Of Integer)) As DataTable
        If IsOnLine() Then
            Return WIC.ServiceAgents.ServiceInstance.VendorAlertService().GetOverdueAlertData(vendorID, alertType).Tables(0)
        Else
            Return New WIC.Vendor.VendorAlertDataManager().GetOverdueAlertData(vendorID, alertType).Tables(0)
        End If
    End Function

    ''' <summary>
    ''' Copies the corporate alerts to the stores of the same corporate parent that lack them.
    ''' </summary>
    Public Shared Sub RefreshCorporateAlerts()
        If IsOnLine() Then
            WIC.ServiceAgents.ServiceInstance.VendorAlertService().RefreshCorporateAlerts()
        Else
            Call New WIC.Vendor.VendorAlertDataManager().RefreshCorporateAlerts()
        End If
    End Sub

    ''' <summary>
    ''' Saves a new alert and returns its ID.
    ''' </summary>
    Public Shared Function Add(ByVal alertData As Data) As Integer
        If IsOnLine() Then
            Return WIC.ServiceAgents.ServiceInstance.VendorAlertService().AddAlert(Serialize(alertData))
        Else
            Return New WIC.Vendor.VendorAlertDataManager().AddData(Serialize(alertData))
        End If
    End Function

    ''' <summary>
    ''' Saves the changes to an alert; a corporate alert changes at every store of the parent unless
    ''' selectedVendorOnly.
    ''' </summary>
    Public Shared Sub Edit(ByVal alertData As Data, ByVal selectedVendorOnly As Boolean)
        If IsOnLine() Then
            WIC.ServiceAgents.ServiceInstance.VendorAlertService().EditAlert(Serialize(alertData), selectedVendorOnly)
        Else
            Call New WIC.Vendor.VendorAlertDataManager().EditData(Serialize(alertData), selectedVendorOnly)
        End If
    End Sub

    Public Shared Sub Remove(ByVal alertData As Data)
        If IsOnLine() Then
            WIC.ServiceAgents.ServiceInstance.VendorAlertService().RemoveAlert(Serialize(alertData))
        Else
            Call New WIC.Vendor.VendorAlertDataManager().RemoveData(Serialize(alertData))
        End If
    End Sub

    ''' <summary>
    ''' Builds an alert from a grid row's values; the active date is kept as MM/dd/yyyy text.
    ''' </summary>
    Public Shared Function Build(ByVal alertID As Integer, ByVal activeDate As String, ByVal alertType As Integer, ByVal isHidden As String, ByVal description As String, ByVal vendorID As String, ByVal corporateParentID As Nullable(Of Integer), ByVal createUserID As String, ByVal createDttm As Date, ByVal modifyUserID As String, ByVal modifyDttm As Date) As Data
        Return New Data(vendorID) With {.AlertID = alertID, .ActiveDate = Format(CDate(activeDate), "MM/dd/yyyy"), .AlertType = alertType, .IsHidden = isHidden, .Description = description, .CorporateParentID = corporateParentID, .CreateUserID = createUserID, .CreateDttm = createDttm, .ModifyUserID = modifyUserID, .ModifyDttm = modifyDttm}
    End Function

    ''' <summary>
    ''' A staff member may remove only the alerts they created.
    ''' </summary>
    Public Shared Function IsAuthorized(ByVal data As DataRowView) As Boolean
        Return String.Compare(data("CreateUserID").ToString.Trim, System.Threading.Thread.CurrentPrincipal.Identity.Name.Trim, True) = 0
    End Function

#End Region

#Region "Messages"

    Public Shared Function ConfirmDeletion(ByVal message As String) As DialogResult
        Return MessageBox.Show(message, "Delete Alert", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
    End Function

    ''' <summary>
    ''' Asks about the selected alerts; with nothing selected there is nothing to delete.
    ''' </summary>
    Public Shared Function ConfirmDeletion(ByVal hasSelection As Boolean) As DialogResult
        If Not hasSelection Then Return DialogResult.No
        Return ConfirmDeletion("Are you sure you want to delete the selected alert(s)?")
    End Function

    Public Shared Sub DisplayEditUnavailableMessage()
        MessageBox.Show("Please select one alert.", "Vendor Alerts", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    Public Shared Sub DisplayUnauthorizedMessage()
        MessageBox.Show("You may only delete the alerts that you created.", "Vendor Alerts", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

#End Region

#Region "Private"

    Private Shared Function IsOnLine() As Boolean
        Return WIC.Common.SessionSettings.Load().IsOnLine
    End Function

    ''' <summary>
    ''' The public fields become child elements named after them, which the service and the data
    ''' manager read back.
    ''' </summary>
    Private Shared Function Serialize(ByVal alertData As Data) As String
        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(Data))
        Using writer As New System.IO.StringWriter
            serializer.Serialize(writer, alertData)
            Return writer.GetStringBuilder.ToString
        End Using
    End Function

#End Region

End Class
