' Provides the breast pump inventory report entry. CreateReport opens the breast pump issuance
' report dialog in its inventory mode with the user ID from the constructor, and that dialog
' performs the selection and output itself. The properties return fixed report name and
' description texts.
Imports WIC.Windows.Reporting
Imports WIC.Breastfeeding
Imports WIC.Inventory
Imports DRALENIA.BPDS.DataAccess

Public Class BreastPumpInventoryInvoker
    Inherits ReportInvoker


   ''' <summary>
   ''' Holds the user ID from the constructor, handed to the dialog.
   ''' </summary>
   Private mUserId As String

       '///////////////////////////////////////////////////////////////
       '// PUBLIC PROPERTIES
       '///////////////////////////////////////////////////////////////
       Public Overrides Property ReportDescription() As String
           Get
               ' Always returns the constant; values set go only to the base class.
               Return RPT_DESC
           End Get
           Set(ByVal value As String)
               MyBase.ReportDescription = value
           End Set
       End Property
       Public Overrides ReadOnly Property ReportGroup() As String
           Get
               Return Nothing
           End Get
       End Property
       Public Overrides Property ReportName() As String
           Get
               Return RPT_NAME
           End Get
           Set(ByVal value As String)
               MyBase.ReportName = value
           End Set
       End Property


       Private Const RPT_DESC As String = "Lists breast pumps currently available in inventory."
       Private Const RPT_NAME As String = "Breast Pump Inventory"

       Public Property UserId() As String
           Get
               Return mUserId
           End Get
           Set(ByVal value As String)
               mUserId = value
           End Set
       End Property


       Public Sub New(ByVal userId As String)
           MyBase.New()
           Me.UserId = userId


       End Sub
       Public Overrides Sub CreateReport()

           Try
           ' The dialog is shown modally, so Dispose runs after it closes. If ShowDialog throws,
           ' Dispose is not reached.
           Dim dlg As New frmBreastpumpIssuanceReportDialog(BreastpumpReportTypeEnum.BreastpumpInventory, UserId)
           dlg.ShowDialog()
           dlg.Dispose()
           Catch ex As Exception
               Throw ex
           End Try


       End Sub


   End Class
