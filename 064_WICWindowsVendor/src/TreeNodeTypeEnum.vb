''' <summary>
''' Tree node type
''' </summary>    
Public Enum TreeNodeTypeEnum

    ''' <summary>The root node representing all data for a particular vendor agreement</summary>        
    tntRootNode

    ''' <summary>An event</summary>        
    tntEvent

    ''' <summary>Followup activity under event</summary>   
    tntFollowupActivity
    tntActivity = tntFollowupActivity
    Root = tntRootNode
    [Event] = tntEvent
    VendorEvent = tntEvent
    InterventionGeneric = tntEvent
    Activity = tntEvent
    VendorActivity = tntFollowupActivity
    CreateEvent = tntFollowupActivity
    InvoiceSummary = -1
End Enum
