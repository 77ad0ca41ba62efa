Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Messaging


''' <summary>
''' Base class for application state event
''' </summary>
<Serializable()> _
Public MustInherit Class ApplicationStateEventArgs

    ''' <summary>
    ''' Type of state event also represents source application
    ''' that created state arg.
    ''' </summary>
    ''' <remarks>
    ''' This value is read only
    ''' </remarks>
    Protected mApplicationType As ApplicationTypeEnum
    Public ReadOnly Property ApplicationType() As ApplicationTypeEnum
        Get
            Return mApplicationType
        End Get
    End Property
End Class
''' <summary>
''' Represents class to listen for state change event.
''' The class should be instantiated from client app
''' </summary>
<Serializable()> _
Public Class ApplicationStateListener
    Inherits MarshalByRefObject
    ''' <summary>
    ''' Represent global application state listener.
    ''' </summary>
    ''' <remarks>
    ''' just an assurance to make sure we always have one available
    ''' on each instantiation of ApplicationStateListener class.
    ''' this static instance will be used by all listeners 
    ''' and who publish Application state change events
    ''' </remarks>
    Private Shared WithEvents mApplicationStateManager As ApplicationStateManager

    ''' <summary>
    ''' Only the first listener constructed in an app domain creates the shared manager. Every
    ''' instance attaches its own RemoteStateChanged to it.
    ''' </summary>
    Sub New()
        If mApplicationStateManager Is Nothing Then
            mApplicationStateManager = New ApplicationStateManager()
        End If
        AddHandler mApplicationStateManager.StateChanged, New ApplicationStateManager.StateChangedEventHandler( _
                                                                AddressOf Me.RemoteStateChanged)

    End Sub

    ''' <summary>
    ''' Returns shared application state manager
    ''' </summary>
    ''' <remarks>
    ''' need this property because mApplicationManager
    ''' shared variable (static)
    ''' </remarks>
    Public ReadOnly Property ApplicationStateManager() As ApplicationStateManager
        Get
            Return mApplicationStateManager
        End Get
    End Property

    'Implements really big time to live
    'to make sure we live forever
    Public Overrides Function InitializeLifetimeService() As Object
        ' Returning Nothing gives the remoting lease no expiry, so the object stays reachable
        ' as long as its app domain runs.
        Return Nothing
    End Function

    ''' <summary>
    ''' This signature matches the manager's StateChanged event, so RemoteStateChanged can be
    ''' attached to it directly.
    ''' </summary>
    Delegate Sub StateChangedEventHandler(ByVal state As ApplicationStateEventArgs, _
                                          ByVal sessionStateEventArgs As SessionStateEventArgs)
    Public Event StateChanged As StateChangedEventHandler

    Public Sub RemoteStateChanged(ByVal stateEventArgs As ApplicationStateEventArgs, _
                                  ByVal sessionStateEventArgs As SessionStateEventArgs)
        ' If no handler is attached, RaiseEvent does nothing.
        RaiseEvent StateChanged( _
                    stateEventArgs, sessionStateEventArgs)

    End Sub
    ''' <summary>
    ''' Changes go through the shared manager, so every change reaches each listener subscribed
    ''' in the constructor, whichever instance was called.
    ''' </summary>
    Public Sub CHangeState(ByVal stateEventArgs As ApplicationStateEventArgs, _
                          ByVal sessionStateEventArgs As SessionStateEventArgs)
        mApplicationStateManager.ChangeState( _
                                        stateEventArgs, sessionStateEventArgs)
    End Sub
End Class
''' <summary>
''' Class that manages Application state change.
''' This class is called by application object each time
''' an event state change occurs
''' </summary>
<Serializable()> _
Public Class ApplicationStateManager


    Public Event StateChanged(ByVal stateEventArgs As ApplicationStateEventArgs, _
                             ByVal sessionStateEventArgs As SessionStateEventArgs)

    ''' <summary>
    ''' Both arguments are passed on unchanged. Either may be Nothing, and so may the pair.
    ''' </summary>
    Public Sub ChangeState(ByVal currentStateEventArgs As ApplicationStateEventArgs, _
                           ByVal sessionStateEventArgs As SessionStateEventArgs)
        RaiseEvent StateChanged( _
               currentStateEventArgs, sessionStateEventArgs)

    End Sub
End Class
''' <summary>
''' Application state class
''' </summary>
''' <remarks>
''' The types of states that can be set should reflect
''' Windows Inspection Data Collector (WIDC) states
''' </remarks>
<Serializable()> _
Public Class ParticipantListStateEventArgs
    Inherits ApplicationStateEventArgs
    ''' <summary>
    ''' The item is typed Object, but it must be serializable for these args to be serialized,
    ''' for example across a remoting call.
    ''' </summary>
    Private mParticipantListItem As Object

    ''' <summary>
    ''' Get or sets state type
    ''' </summary>
    ''' <remarks>
    ''' Setting state type affects what items to process by chamber or participant list
    ''' </remarks>
    Public Property ParticipantListItem() As Object
        Get
            Return mParticipantListItem
        End Get
        Set(ByVal Value As Object)
            mParticipantListItem = Value

        End Set
    End Property
    Public Sub New(ByVal participantListItem As Object)
        mParticipantListItem = participantListItem
        ' Each subclass sets the type in its constructor. Otherwise ApplicationType keeps the
        ' enum default, atDataSyncState.
        mApplicationType = ApplicationTypeEnum.atParticipantListState
    End Sub

End Class
<Serializable()> _
Public Class SessionStateEventArgs
    Inherits ApplicationStateEventArgs
    Private mUser As Object
    Private mLocation As Object
    Private mRoles As Object
    Public Property User() As Object
        Get
            Return mUser
        End Get
        Set(ByVal Value As Object)
            mUser = Value
        End Set
    End Property
    Public Property Location() As Object
        Get
            Return mLocation
        End Get
        Set(ByVal Value As Object)
            mLocation = Value
        End Set
    End Property
    Public Property Roles() As Object
        Get
            Return mRoles
        End Get
        Set(ByVal Value As Object)
            mRoles = Value
        End Set
    End Property
    ''' <summary>
    ''' Roles is the second parameter, ahead of location, which differs from the field order.
    ''' Callers must pass user, roles, location.
    ''' </summary>
    Public Sub New(ByVal user As Object, ByVal roles As Object, _
                   ByVal location As Object)
        mUser = user
        mLocation = location
        mRoles = roles
        mApplicationType = ApplicationTypeEnum.atSessionState

    End Sub
End Class
''' <summary>
''' State event related to what's going on with WIC
''' </summary>
''' <remarks>
''' Represents information
''' about WIC such as datasync is online or offline
''' </remarks>
<Serializable()> _
     Public Class WicSessionStateEventArgs
    Inherits ApplicationStateEventArgs
    Private mIsOnline As Boolean
    Public Sub New(ByVal isOnline As Boolean)
        mIsOnline = isOnline
        mApplicationType = ApplicationTypeEnum.atDataSyncState
    End Sub
    Public Property IsOnline() As Boolean
        Get
            Return mIsOnline
        End Get
        Set(ByVal Value As Boolean)
            mIsOnline = Value
        End Set
    End Property
End Class

''' <summary>
''' Rep[resent different applications that need 
''' to share state.
''' </summary>
Public Enum ApplicationTypeEnum
    ''' <summary>
    ''' These values travel as integers in serialized args. Renumbering them would make
    ''' applications built against different values disagree.
    ''' </summary>
    atDataSyncState = 0
    atParticipantListState = 1
    atSessionState = 2
    WicShell = atDataSyncState
    ParticipantList = atParticipantListState
    LoggedInStaffMember = atSessionState
End Enum
