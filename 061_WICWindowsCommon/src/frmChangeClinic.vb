''' <summary>
''' Lets the user switch to another of the clinics offered (System Tools, Select Clinic). The
''' caller sets the clinics and the current clinic id, and reads back the chosen id after OK.
''' </summary>
Public Class frmChangeClinic

    Private mServiceSiteID As String = String.Empty
    Private mServiceSites As WIC.Utilities.ServiceSites

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The clinic id: set, the clinic shown first; after OK, the clinic chosen.
    ''' </summary>
    Public Property ServiceSiteID() As String
        Get
            Return mServiceSiteID
        End Get
        Set(ByVal value As String)
            mServiceSiteID = If(value, String.Empty)
        End Set
    End Property

    ''' <summary>
    ''' The clinics to choose from.
    ''' </summary>
    Public WriteOnly Property ServiceSites() As WIC.Utilities.ServiceSites
        Set(ByVal value As WIC.Utilities.ServiceSites)
            mServiceSites = value
        End Set
    End Property

    Private Sub frmChangeClinic_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            cboClinic.Items.Clear()
            If mServiceSites IsNot Nothing Then
                For Each site As WIC.Utilities.ServiceSite In mServiceSites
                    cboClinic.Items.Add(New ClinicItem(site))
                    If site.ServiceSiteId = mServiceSiteID Then
                        cboClinic.SelectedIndex = cboClinic.Items.Count - 1
                    End If
                Next
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ClearHalo()
            If cboClinic.SelectedIndex = -1 Then
                RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(10122D).Replace("{Control Label}", lblClinic.Text), "", CStr(cboClinic.Tag))
            End If
            mServiceSiteID = DirectCast(cboClinic.SelectedItem, ClinicItem).Site.ServiceSiteId
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' A clinic as the list shows it: "id - name".
    ''' </summary>
    Private Class ClinicItem
        Public ReadOnly Site As WIC.Utilities.ServiceSite

        Public Sub New(ByVal site As WIC.Utilities.ServiceSite)
            Me.Site = site
        End Sub

        Public Overrides Function ToString() As String
            Return Site.ServiceSiteId & " - " & Site.Name
        End Function
    End Class

End Class
