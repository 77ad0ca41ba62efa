''' <summary>
''' The location picker the programs open after login when the user has more than one location:
''' the caller sets Locations, the last used agency (and clinic) and the Mode, and reads
''' SelectedLocation back after OK. Clinic modes choose an agency and one of its clinics; agency
''' modes choose an agency alone.
''' </summary>
Public Class frmLocation

    Public Enum ApplicationModeEnum
        ClinicApp
        AgencyApp
        Nurse
        SelectNonBrokerAgency
    End Enum

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Class Methods"
#Region "Private"

    Private mLocations As WIC.Security.Locations
    Private mSelectedLocation As WIC.Security.Location
    Private mLastSelectedAgencyId As String = String.Empty
    Private mLastSelectedClinicId As String = String.Empty
    Private mMode As ApplicationModeEnum = ApplicationModeEnum.ClinicApp
    Private mApplicationName As String = String.Empty
    Private mAgencies As New System.Collections.Specialized.NameValueCollection
    Private mClinics As New System.Collections.Specialized.NameValueCollection

    Private ReadOnly Property ChoosesClinic() As Boolean
        Get
            Return mMode = ApplicationModeEnum.ClinicApp OrElse mMode = ApplicationModeEnum.Nurse
        End Get
    End Property

    Private Sub FillAgencies()
        mAgencies = mLocations.GetAgencyList()
        cboAgency.Items.Clear()
        For index As Integer = 0 To mAgencies.Count - 1
            cboAgency.Items.Add(mAgencies.Get(index))
            ' The last-used agency is matched by key, so with keys "A", "B", "C" and a last ID of
            ' "B" the combo selects index 1; setting SelectedIndex raises
            ' cboAgency_SelectedIndexChanged, which reads mAgencies, so mAgencies must already
            ' hold the new list.
            If mAgencies.GetKey(index) = mLastSelectedAgencyId Then
                cboAgency.SelectedIndex = index
            End If
        Next
        ' When no key matches the last-used ID, the first agency is chosen, so any non-empty list
        ' starts with a selection.
        If cboAgency.SelectedIndex < 0 AndAlso cboAgency.Items.Count > 0 Then
            cboAgency.SelectedIndex = 0
        End If
    End Sub

    Private Sub FillClinics()
        cboClinic.Items.Clear()
        ' The combo is cleared before this check, so in agency modes, or with no agency selected,
        ' the clinic list stays empty.
        If Not ChoosesClinic OrElse cboAgency.SelectedIndex < 0 Then Return
        ' mClinics is replaced on every agency change, so its indices always line up with the
        ' items in cboClinic, which btnOK_Click relies on to find the clinic key.
        mClinics = mLocations.GetClinicList(mAgencies.GetKey(cboAgency.SelectedIndex))
        For index As Integer = 0 To mClinics.Count - 1
            cboClinic.Items.Add(mClinics.Get(index))
            If mClinics.GetKey(index) = mLastSelectedClinicId Then
                cboClinic.SelectedIndex = index
            End If
        Next
        ' When the last-used clinic is not among this agency's clinics, the first clinic is chosen
        ' instead.
        If cboClinic.SelectedIndex < 0 AndAlso cboClinic.Items.Count > 0 Then
            cboClinic.SelectedIndex = 0
        End If
    End Sub

#End Region
#End Region

#Region "Class Properties"
    Public Property Locations() As WIC.Security.Locations
        Get
            Return mLocations
        End Get
        Set(ByVal Value As WIC.Security.Locations)
            mLocations = Value
        End Set
    End Property
    Public ReadOnly Property SelectedLocation() As WIC.Security.Location
        Get
            Return mSelectedLocation
        End Get
    End Property
    Public Property LastSelectedAgencyId() As String
        Get
            Return mLastSelectedAgencyId
        End Get
        Set(ByVal Value As String)
            mLastSelectedAgencyId = Value
        End Set
    End Property
    Public Property LastSelectedClinicId() As String
        Get
            Return mLastSelectedClinicId
        End Get
        Set(ByVal Value As String)
            mLastSelectedClinicId = Value
        End Set
    End Property
    Public Property Mode() As ApplicationModeEnum
        Get
            Return mMode
        End Get
        Set(ByVal Value As ApplicationModeEnum)
            mMode = Value
        End Set
    End Property
    Public Property ApplicationName() As String
        Get
            Return mApplicationName
        End Get
        Set(ByVal Value As String)
            mApplicationName = Value
        End Set
    End Property
#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Locations must be set before the form loads, because FillAgencies reads mLocations without
    ''' checking it.
    ''' </summary>
    Private Sub frmLocation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If mApplicationName <> String.Empty Then
            Me.Text = mApplicationName & " - " & Me.Text
        End If
        lblClinic.Visible = ChoosesClinic
        cboClinic.Visible = ChoosesClinic
        ' In clinic modes FillClinics can already run from the agency change event here; the
        ' explicit call afterwards repeats it harmlessly because the list is cleared first.
        FillAgencies()
        FillClinics()
    End Sub

    Private Sub cboAgency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAgency.SelectedIndexChanged
        FillClinics()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim clinicId As String = String.Empty
        ' With no agency, or no clinic in a clinic mode, the dialog stays open and
        ' SelectedLocation keeps its earlier value.
        If cboAgency.SelectedIndex < 0 OrElse (ChoosesClinic AndAlso cboClinic.SelectedIndex < 0) Then
            Return
        End If
        ' Agency modes pass an empty clinic ID to GetLocation.
        If ChoosesClinic Then
            clinicId = mClinics.GetKey(cboClinic.SelectedIndex)
        End If
        ' Combo indices map back to keys because each combo was filled in the same order as its
        ' collection.
        mSelectedLocation = mLocations.GetLocation(mAgencies.GetKey(cboAgency.SelectedIndex), clinicId)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel leaves mSelectedLocation untouched, so it stays Nothing unless OK succeeded earlier.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
#End Region

End Class
