Imports System.Windows.Forms
Imports WIC.Participant
Imports WIC.Security
Imports WIC.Shared.Security

''' <summary>
''' F2 infant: Infants Born From This Pregnancy (062 frmInfantsBornFromThisPregnancy) > Edit opens the infant's
''' dialog (frmAddInfantInfo) with the actual delivery date, as Add does: the dialog counts a new infant's age from it, and
''' with 01/01/0001 it unchecked and greyed Breastfeeding Now; and the shipped woman's Health Information page.
''' </summary>
Public Class InfantEditJobTests
    Implements IClassFixture(Of StandInServer)

    ''' <summary>A staff member holding every function (the clinic role's permissions).</summary>
    Private Class AllowedStaffMember
        Implements IStaffMember
        ''' <summary>
        ''' The staff member stands in for the logged-in user, and every role and permission check
        ''' it answers passes.
        ''' </summary>
        Public ReadOnly Property Identity As System.Security.Principal.IIdentity Implements System.Security.Principal.IPrincipal.Identity
            Get
                Return New System.Security.Principal.GenericIdentity("clinic1")
            End Get
        End Property
        Public Function IsInRole(role As String) As Boolean Implements System.Security.Principal.IPrincipal.IsInRole
            Return True
        End Function
        Public ReadOnly Property Location As ILocation Implements IStaffMember.Location
            Get
                ' A new location is built on every read, always with agency 010 and clinic 011.
                Dim clinic As New WIC.Security.Location
                clinic.AgencyId = "010"
                clinic.ClinicId = "011"
                Return clinic
            End Get
        End Property
        Public ReadOnly Property Roles As Roles Implements IStaffMember.Roles
            Get
                Return New Roles
            End Get
        End Property
        Public Function HasPermission(accessLevel As AccessLevelTypeEnum, feature As FeatureTypeEnum) As Boolean Implements IStaffMember.HasPermission
            Return True
        End Function
        Public Function HasPermission(permission As FeaturePermissionListItem) As Boolean Implements IStaffMember.HasPermission
            Return True
        End Function
        ''' <summary>
        ''' The setters do nothing, so code that tries to set the user, roles or location cannot
        ''' change what this member reports.
        ''' </summary>
        Public Sub SetUser(user As IUser) Implements IStaffMember.SetUser
        End Sub
        Public Sub SetRoles(roles As Roles) Implements IStaffMember.SetRoles
        End Sub
        Public Sub SetLocation(location As ILocation) Implements IStaffMember.SetLocation
        End Sub
    End Class

    Public Sub New(server As StandInServer)
        ' The database is pointed at first, then the login runs, and the staff member is replaced
        ' last so that this permissive one is what the windows see.
        server.UseAsLocalDatabase()
        ApplicationManager.LoginAutomatically("clinic1", "Clinic123!")
        ApplicationManager.CurrentStaffMember = New AllowedStaffMember()
    End Sub

    <Fact>
    Public Sub EditOpensTheInfantWithTheActualDeliveryDate()
        ' A bare participant with one blank postpartum infant gives the infants form a row to
        ' edit.
        Dim participant As New Participant()
        participant.Member = New Member()
        participant.Postpartum = New Postpartum()
        participant.PostPartumInfants = New PostPartumInfants()
        participant.PostPartumInfants.Add(New PostPartumInfant())
        ' MaxValue stays here if the infant dialog never opens, so the assertion then fails.
        Dim seen As Date = Date.MaxValue
        Using infants As New WIC.Windows.Participant.frmInfantsBornFromThisPregnancy(), clock As New Timer()
            infants.Participant = participant
            infants.ActualDeliveryDate = #12/1/2026#
            clock.Interval = 200
            AddHandler clock.Tick, Sub()
                                       For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                           ' The date is read while the dialog is open, because
                                           ' the next line closes it.
                                           If TypeOf open Is WIC.Windows.Participant.frmAddInfantInfo Then seen = CType(open, WIC.Windows.Participant.frmAddInfantInfo).ActualDeliveryDate
                                           If open IsNot infants Then open.Close()
                                       Next
                                   End Sub
            clock.Start()
            Try
                ' Verify is non-public, so it is reached by reflection with the "Edit" action, as
                ' the Edit button would pass it.
                GetType(WIC.Windows.Participant.frmInfantsBornFromThisPregnancy).GetMethod("Verify", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(infants, {"Edit"})
            Catch ex As Reflection.TargetInvocationException
                ' the grid rebuilt after the dialog: what it reports is not this job
            End Try
            clock.Stop()
        End Using
        ' If the dialog had not received the form's delivery date, it would hold its own default
        ' date instead.
        Assert.Equal(#12/1/2026#, seen)
    End Sub

    ''' <summary>HT/WT/Blood's Edit on the older of two measurements (the grid's second row, newest first) opens
    ''' the edit dialog on that measurement's own place in her list.</summary>
    <Fact>
    Public Sub EditOpensTheEditDialogOnTheSelectedMeasurement()
        ' The loaded measurements are replaced with two known ones, added oldest first, so the
        ' older one sits at list index 0.
        Dim participant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant("00000101")
        participant.AnthropContacts = New AnthropContacts()
        For Each day As Date In {#12/10/2026#, #12/18/2026#}
            participant.AnthropContacts.Add(New AnthropContact() With {.MeasurementDate = day, .LengthInches = 64, .WeightPounds = 140, .MeasurementSource = ""})
        Next
        Dim seen As String = Nothing
        ' The host form is shown so the control is created and its grid fills with rows before a
        ' cell is selected.
        Using host As New Form(), page As New WIC.Windows.Participant.ctlHtWtBlood(), clock As New Timer()
            host.Controls.Add(page)
            host.Show()
            page.Participant = participant
            ' The grid lists newest first, so row 1 is the older measurement, which should map
            ' back to list index 0.
            page.HeightWeightGrid.CurrentCell = page.HeightWeightGrid.Rows(1).Cells(0)
            clock.Interval = 200
            AddHandler clock.Tick, Sub()
                                       For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                           If open Is host Then Continue For
                                           ' Only the first dialog is recorded; a form of any
                                           ' other type records just its type name, which makes
                                           ' the assertion fail.
                                           If seen Is Nothing Then seen = open.GetType().Name & If(TypeOf open Is WIC.Windows.Participant.frmEditHeightWeight, " " & CType(open, WIC.Windows.Participant.frmEditHeightWeight).RowIndex, "")
                                           open.Close()
                                       Next
                                   End Sub
            clock.Start()
            page.EditButton.PerformClick()
            clock.Stop()
        End Using
        Assert.Equal("frmEditHeightWeight 0", seen)
    End Sub

    ''' <summary>Her Health Information page, once she has a postpartum record, reads her history from her woman record.</summary>
    <Fact>
    Public Sub TheShippedWomanComesWithHerWomanRecord()
        Dim participant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant("00000101")

        Assert.NotNull(participant.Woman)
    End Sub

End Class
