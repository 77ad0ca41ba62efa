' Base user control that holds one participant and moves data between it and the control's fields
' through overridable hooks. Setting Participant pushes its values into the controls through
' OnSetControlValues, and reading it pulls edits back through OnGetControlValues. Both happen only
' after the Load event has set the loaded flag, so a participant assigned earlier is pushed once
' on load. Subclasses override these hooks and EnableControls, and call OnRefreshParent to raise
' RefreshParent.
Imports WIC.Windows.Common

Public Class ctlParticipantControlBase
    Implements IParticipantControl

#Region "Events"

    Public Event RefreshParent(ByVal sender As Object, ByVal e As System.EventArgs)

#End Region

#Region "Enums"

    ''' <summary>
    ''' Several names share one value: Inquiry, Edit and Display equal ParticipantFolder (0), and
    ''' Certification equals CertGuidedScript (1). A Mode of Display therefore also compares equal
    ''' to Edit and Inquiry.
    ''' </summary>
    Enum ModeEnum
        ParticipantFolder
        CertGuidedScript
        Inquiry = ParticipantFolder
        Certification = CertGuidedScript
        Edit = ParticipantFolder
        Display = ParticipantFolder
    End Enum

#End Region

#Region "Instance / Class Variables"

    Private mApplicationMode As ApplicationMode
    Private mIsViewOnly As Boolean
    Protected mParticipant As WIC.Participant.Participant
    Private mStaffMember As WIC.Security.StaffMemberListItem
    Private mLoaded As Boolean
    Private mIsEnabled As Boolean = True
    ''' <summary>
    ''' Starts at ParticipantFolder, which is the same value as Inquiry, Edit and Display.
    ''' </summary>
    Private mMode As ModeEnum = ModeEnum.ParticipantFolder

#End Region

#Region "Properties"

    Public Property ApplicationMode() As ApplicationMode Implements IParticipantControl.ApplicationMode
        Set(ByVal Value As ApplicationMode)
            mApplicationMode = Value
        End Set

        Get
            Return mApplicationMode
        End Get
    End Property

    Public Property IsViewOnly() As Boolean Implements IParticipantControl.IsViewOnly
        Set(ByVal Value As Boolean)
            mIsViewOnly = Value
        End Set

        Get
            Return mIsViewOnly
        End Get
    End Property

    Public Property Participant() As WIC.Participant.Participant Implements IParticipantControl.Participant
        Set(ByVal Value As WIC.Participant.Participant)
            ' Before the control has loaded, this only stores the participant; Form_Load pushes
            ' its values later.
            mParticipant = Value
            SetControlValues()
        End Set

        Get
            ' Once loaded, every read copies control values into the participant first, so reading
            ' the property changes it.
            GetControlValues()
            Return mParticipant
        End Get
    End Property

    Public Property StaffMember() As WIC.Security.StaffMemberListItem Implements IParticipantControl.StaffMember
        Set(ByVal Value As WIC.Security.StaffMemberListItem)
            mStaffMember = Value
        End Set

        Get
            Return mStaffMember
        End Get
    End Property

    Public Property IsEnabled() As Boolean
        Set(ByVal Value As Boolean)
            mIsEnabled = Value
        End Set

        Get
            Return mIsEnabled
        End Get
    End Property

    Public Property Mode() As ModeEnum
        Set(ByVal Value As ModeEnum)
            mMode = Value
        End Set

        Get
            Return mMode
        End Get
    End Property

#End Region

#Region "Private Subs"

    Private Sub GetControlValues()
        ' Skipped before load, so a read during construction returns the participant without
        ' touching it.
        If Not mParticipant Is Nothing AndAlso mLoaded Then 'Not getting new participant
            OnGetControlValues()
        End If
    End Sub

    Private Sub SetControlValues()
        'This should fire off only when the participant changes
        If Not mParticipant Is Nothing AndAlso mLoaded Then
            OnSetControlValues()
        End If
    End Sub

    ''' <summary>
    ''' The flag must be set before SetControlValues, because that method does nothing until mLoaded
    ''' is True.
    ''' </summary>
    Private Sub Form_Load()
        mLoaded = True
        SetControlValues()
    End Sub

#End Region

#Region "Protected Methods"

    ''' <summary>
    ''' Overrides copy control values into mParticipant; it is only called when a participant exists
    ''' and the control has loaded.
    ''' </summary>
    Protected Overridable Sub OnGetControlValues()

    End Sub

    Protected Overridable Sub OnRefreshParent()
        RaiseEvent RefreshParent(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Overrides fill the controls from mParticipant under the same conditions as
    ''' OnGetControlValues.
    ''' </summary>
    Protected Overridable Sub OnSetControlValues()

    End Sub

#End Region

#Region "Public Subs"

    ''' <summary>
    ''' Does nothing here; subclasses decide which controls the flag enables.
    ''' </summary>
    Public Overridable Sub EnableControls(ByVal enable As Boolean)

    End Sub

#End Region

    ''' <summary>
    ''' Routes the control's Load event to Form_Load, which is the only place mLoaded becomes True.
    ''' </summary>
    Private Sub ctlParticipantControlBase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Form_Load()
    End Sub

End Class
