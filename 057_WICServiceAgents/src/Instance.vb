Imports Wic.BatchProcess

''' <summary>
''' The static class and singleton pattern that serves as the centralized 
''' point for access to stateless services agents within a process space.
''' All callers in the same process space use this singelton class to gain
''' access to services agents.
''' </summary>
''' <remarks> 
''' This is done to prevent the creation and inialization semantics of
''' creating service agents repeatedly, thereby holding up the callers
''' request for a stateless service.
''' </remarks>
Public Class Instance

    'add a line for all agents
    'static instances of agents
    Private Shared mParticipantServicesAgent As ParticipantServicesAgent
    Private Shared mSecurityServicesAgent As SecurityServicesAgent
    Private Shared mCalendarServicesAgent As CalendarServicesAgent
    Private Shared mSystemServicesAgent As SystemServicesAgent
    Private Shared mBreastfeedingServicesAgent As BreastfeedingServicesAgent
    Private Shared mInventoryServicesAgent As InventoryServicesAgent
    Private Shared mFoodInstrumentServiceAgent As FoodInstrumentServiceAgent
    Private Shared mNonWicServicesAgent As NonWicServicesAgent
    Private Shared mVendorServicesAgent As VendorServicesAgent
    Private Shared mFinancialServicesAgent As FinancialServicesAgent
    ' add a line for BatchProcess Agent
    Private Shared mBatchProcessServicesAgent As BatchProcessServicesAgent

    ' add support for DataSynchronizationAgent
    Private Shared mDataSyncServicesMIMETOAgent As DataSyncServicesMIMETOAgent

    'Allows the application to set the Online property of all services
    'instantiated by this singleton 'instance' to the passed value.
    Public Shared Sub SetOnline(ByVal flag As Boolean)

        ' Only agents that already exist are switched. An agent created after this call, or
        ' rebuilt after Clear, starts in whatever online state its constructor gives it, so
        ' SetOnline must run again once the agent is requested.
        If Not mBatchProcessServicesAgent Is Nothing Then
            mBatchProcessServicesAgent.IsOnLine = flag
        End If

        If Not mBreastfeedingServicesAgent Is Nothing Then
            mBreastfeedingServicesAgent.IsOnLine = flag
        End If

        If Not mCalendarServicesAgent Is Nothing Then
            mCalendarServicesAgent.IsOnLine = flag
        End If

        If Not mFinancialServicesAgent Is Nothing Then
            mFinancialServicesAgent.IsOnLine = flag
        End If

        If Not mFoodInstrumentServiceAgent Is Nothing Then
            mFoodInstrumentServiceAgent.IsOnLine = flag
        End If

        If Not mInventoryServicesAgent Is Nothing Then
            mInventoryServicesAgent.IsOnLine = flag
        End If

        If Not mNonWicServicesAgent Is Nothing Then
            mNonWicServicesAgent.IsOnLine = flag
        End If

        If Not mParticipantServicesAgent Is Nothing Then
            mParticipantServicesAgent.IsOnLine = flag
        End If

        If Not mSecurityServicesAgent Is Nothing Then
            mSecurityServicesAgent.IsOnLine = flag
        End If

        If Not mSystemServicesAgent Is Nothing Then
            mSystemServicesAgent.IsOnLine = flag
        End If

    End Sub

    ''' <summary>
    ''' Each accessor creates its agent on the first request and hands every later caller that same
    ''' object until Clear or ClearSecurityServiceAgent drops it.
    ''' </summary>
    Public Shared Function ParticipantServicesAgent() As ParticipantServicesAgent
        If mParticipantServicesAgent Is Nothing Then
            mParticipantServicesAgent = New ParticipantServicesAgent()
        End If
        Return mParticipantServicesAgent
    End Function

    ''' <summary>
    ''' If this overload runs first, the agent has no credentials. A later call to the credential
    ''' overload then returns this agent and ignores its argument.
    ''' </summary>
    Public Shared Function SecurityServicesAgent() As SecurityServicesAgent
        If mSecurityServicesAgent Is Nothing Then
            mSecurityServicesAgent = New SecurityServicesAgent()
        End If
        Return mSecurityServicesAgent
    End Function

    ''' <summary>
    ''' The credentials are used only when no security agent exists yet. If one was already created,
    ''' with or without credentials, it is returned unchanged and the argument is ignored. Call
    ''' ClearSecurityServiceAgent first so that new credentials take effect.
    ''' </summary>
    Public Shared Function SecurityServicesAgent(ByVal Securitycredential As WIC.Security.SecurityCredentials) As SecurityServicesAgent
        If mSecurityServicesAgent Is Nothing Then
            mSecurityServicesAgent = New SecurityServicesAgent(Securitycredential)
        End If
        Return mSecurityServicesAgent
    End Function

    Public Shared Function BreastfeedingServicesAgent() As BreastfeedingServicesAgent
        If mBreastfeedingServicesAgent Is Nothing Then
            mBreastfeedingServicesAgent = New BreastfeedingServicesAgent()
        End If
        Return mBreastfeedingServicesAgent
    End Function

    Public Shared Function InventoryServicesAgent() As InventoryServicesAgent
        If mInventoryServicesAgent Is Nothing Then
            mInventoryServicesAgent = New InventoryServicesAgent()
        End If
        Return mInventoryServicesAgent
    End Function

    Public Shared Function CalendarServicesAgent() As CalendarServicesAgent
        If mCalendarServicesAgent Is Nothing Then
            mCalendarServicesAgent = New CalendarServicesAgent()
        End If
        Return mCalendarServicesAgent
    End Function

    Public Shared Function SystemServicesAgent() As SystemServicesAgent
        If mSystemServicesAgent Is Nothing Then
            mSystemServicesAgent = New SystemServicesAgent()
        End If
        Return mSystemServicesAgent
    End Function

    'this function is used as a Singleton
    Public Shared Function FoodInstrumentServiceAgent() As FoodInstrumentServiceAgent
        If mFoodInstrumentServiceAgent Is Nothing Then
            mFoodInstrumentServiceAgent = New FoodInstrumentServiceAgent()
        End If
        Return mFoodInstrumentServiceAgent
    End Function

    Public Shared Function VendorServicesAgent() As VendorServicesAgent
        If mVendorServicesAgent Is Nothing Then
            mVendorServicesAgent = New VendorServicesAgent()
        End If
        Return mVendorServicesAgent
    End Function

    Public Shared Function NonWicServicesAgent() As NonWicServicesAgent
        If mNonWicServicesAgent Is Nothing Then
            mNonWicServicesAgent = New NonWicServicesAgent()
        End If
        Return mNonWicServicesAgent
    End Function

    Public Shared Function FinancialServicesAgent() As FinancialServicesAgent
        If mFinancialServicesAgent Is Nothing Then
            mFinancialServicesAgent = New FinancialServicesAgent()
        End If
        Return mFinancialServicesAgent
    End Function

    ''' <summary>
    ''' Retrieves a BatchProcessServicesAgent.
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function BatchProcessServicesAgent() As BatchProcessServicesAgent

        If mBatchProcessServicesAgent Is Nothing Then
            mBatchProcessServicesAgent = New BatchProcessServicesAgent()
        End If

        Return mBatchProcessServicesAgent

    End Function

    ''' <summary>
    ''' Retrieves an DataSyncServicesMIMETOAgent.
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function DataSyncServicesMIMETOAgent() As DataSyncServicesMIMETOAgent

        If mDataSyncServicesMIMETOAgent Is Nothing Then
            mDataSyncServicesMIMETOAgent = New DataSyncServicesMIMETOAgent()
        End If

        Return mDataSyncServicesMIMETOAgent

    End Function

    ''' <summary>
    ''' Callers that still hold a dropped agent can keep using it, but it is no longer the shared
    ''' one. The next accessor call builds a new agent, and that agent does not get the last
    ''' SetOnline value.
    ''' </summary>
    Public Shared Sub Clear()
        ' change static instances of agents
        mParticipantServicesAgent = Nothing
        mSecurityServicesAgent = Nothing
        mCalendarServicesAgent = Nothing
        mSystemServicesAgent = Nothing
        mBreastfeedingServicesAgent = Nothing
        mInventoryServicesAgent = Nothing
        mNonWicServicesAgent = Nothing
        mFoodInstrumentServiceAgent = Nothing
        mVendorServicesAgent = Nothing
        mFinancialServicesAgent = Nothing
        mBatchProcessServicesAgent = Nothing
        mDataSyncServicesMIMETOAgent = Nothing
    End Sub

    'Controlled clear method for security service agent
    Public Shared Sub ClearSecurityServiceAgent()
        ' change static instance of agent here
        mSecurityServicesAgent = Nothing
    End Sub

End Class
