''' <summary>
''' Message ids of the folder's messages in WIC.Common.ResourceManager. CallSupportCenterNumber
''' holds #MSG#, which the callers fill with one of the ResourcePermission texts.
''' </summary>
Public Class WicResourceStrings

    ''' <summary>"You do not have permission to #MSG# Please contact your system administrator."</summary>
    Public Const CallSupportCenterNumber As Decimal = 5001D

    ''' <summary>"manage household alerts."</summary>
    Public Const ResourcePermissionAlerts As Decimal = 5031D

    ''' <summary>"review the CPA questions of a participant."</summary>
    Public Const ResourcePermissionReviewCpaFollowup As Decimal = 5049D

    ''' <summary>"change the household ID."</summary>
    Public Const ResourcePermissionChangeHousehold As Decimal = 5161D

    ''' <summary>"change the household ID."</summary>
    Public Const ResourcePermissionChangeHouseholdID As Decimal = 5161D

    ''' <summary>"terminate a participant."</summary>
    Public Const ResourcePermissionTerminate As Decimal = 5162D

    ''' <summary>"reinstate a terminated participant."</summary>
    Public Const ResourcePermissionReinstate As Decimal = 5163D

    ''' <summary>"certify a participant from a VOC."</summary>
    Public Const ResourcePermissionCertifyFromVoc As Decimal = 5164D

    ''' <summary>"Are you sure you want to reinstate this terminated participant?"</summary>
    Public Const ReinstateTerminatedParticipant As Decimal = 5165D

    ''' <summary>"There are no other household members."</summary>
    Public Const NoOtherHouseholdMembersFound As Decimal = 10031D

    ''' <summary>"A certification attempt must exist on the system to produce a Participant Summary for the household member."</summary>
    Public Const ThereAreNoCertificationsForThisParticipant As Decimal = 10047D

End Class
