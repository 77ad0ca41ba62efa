' Lets the user pick one of six report types from a list box and opens the report generator form
' for that type. On load the form fills the list with captions and builds a ListDictionary mapping
' each key to the same caption, then selects the first entry. OK looks up the selected caption in
' that dictionary to get the key, stores it in ReportType and passes it to a new
' frmReportGenerator shown modally. The mapping is built only during load, so OK depends on load
' having run, and each handler passes its errors to HandleException with the form title.
Imports System.Windows.Forms
Imports WIC.Shared
''********************************************************************************
'Project Name - ReportGenerator
'frmReportTypeSelect.vb
' Description - 
'*********************************************************************************
Public Class frmReportTypeSelect
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Constants"
    Private Const FormTitle As String = "Report Type Selection"
    ''' <summary>
    ''' Each caption must match its list box text exactly, because OK finds the key by comparing
    ''' captions; the key is what the report generator receives as its report type.
    ''' </summary>
    Private Const VendorCaption As String = "Vendor"
    Private Const VendorKey As String = "VENDORID"
    Private Const FiscalCaption As String = "Fiscal"
    Private Const FiscalKey As String = "FUNDID"
    Private Const RebateCaption As String = "Rebate"
    Private Const RebateKey As String = "SUPPLIERID"
    Private Const JournalCaption As String = "Journal"
    Private Const JournalKey As String = "JRNLID"
    Private Const ParticipantCaption As String = "Participant"
    Private Const ParticipantKey As String = "STATEWICID"
    Private Const HouseholdCaption As String = "Household"
    Private Const HouseholdKey As String = "HOUSEHOLDID"
    ''' <summary>
    ''' Index 0 is valid only because six items are added to the list before it is selected.
    ''' </summary>
    Private Const FirstItem As Integer = 0

#End Region

    ''' <summary>
    ''' Filled only by LoadAvailableReportTypes; ListDictionary.Add throws on a duplicate key, so
    ''' that method must not run twice on the same form.
    ''' </summary>
    Private mReportTypes As New Collections.Specialized.ListDictionary
    Private mReportType As String
    Dim mResourceManager As New WIC.Common.ResourceManager

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Property ReportType() As String
        Get
            Return mReportType
        End Get
        Set(ByVal Value As String)
            mReportType = Value
        End Set
    End Property

#Region "Private Methods"

    Private Sub LoadAvailableReportTypes()

        ' Load the ListBox with values
        lstAvailableReportTypes.Items.Add(VendorCaption)
        lstAvailableReportTypes.Items.Add(FiscalCaption)
        lstAvailableReportTypes.Items.Add(RebateCaption)
        lstAvailableReportTypes.Items.Add(JournalCaption)
        lstAvailableReportTypes.Items.Add(ParticipantCaption)
        lstAvailableReportTypes.Items.Add(HouseholdCaption)


        ' Then add key and values to the ListDictionary
        mReportTypes.Add(VendorKey, VendorCaption)
        mReportTypes.Add(FiscalKey, FiscalCaption)
        mReportTypes.Add(RebateKey, RebateCaption)
        mReportTypes.Add(JournalKey, JournalCaption)
        mReportTypes.Add(ParticipantKey, ParticipantCaption)
        mReportTypes.Add(HouseholdKey, HouseholdCaption)

        ' Then select the first item 
        lstAvailableReportTypes.SetSelected(FirstItem, True)

    End Sub
#End Region

#Region "Event Procedures"

    Private Sub frmReportTypeSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = FormTitle
            Me.Icon = mResourceManager.GetIcon(4148D)

            ' The help file is looked for one folder above the application's base directory.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\ReptGen.chm"

            LoadAvailableReportTypes()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Setting DialogResult on a modally shown form closes it.
            Me.DialogResult = DialogResult.Cancel
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            Dim vReportDict As Collections.DictionaryEntry

            ' With no selection nothing happens, and no generator is opened.
            If lstAvailableReportTypes.SelectedItems.Count > 0 Then

                ' Get the type selected from the dictionary
                For Each vReportDict In mReportTypes
                    ' For example, selecting Fiscal matches the FUNDID entry, so ReportType
                    ' becomes FUNDID; if no caption matched, ReportType would keep its earlier
                    ' value.
                    If vReportDict.Value = lstAvailableReportTypes.Text Then
                        Me.ReportType = vReportDict.Key
                        Exit For
                    End If
                Next

                'Pick up the Selection type and Send to the repory generator
                Dim vRptgen As New frmReportGenerator
                ' The generator gets the key, not the caption shown to the user.
                vRptgen.ReportType = ReportType
                Try
                    vRptgen.ShowDialog()
                Finally
                    ' Disposing in Finally releases the generator even when ShowDialog throws.
                    vRptgen.Dispose()
                End Try
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub
#End Region
End Class
