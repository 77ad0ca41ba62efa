''' <summary>
''' Numbers of the WIC.Common.ResourceManager messages shown when an event or activity of a
''' vendor cannot be added, edited, deleted, viewed or reassigned.
''' </summary>
Public Enum ResourceItem
    ''' <summary>"You do not have permission to {0} events of type {1}."</summary>
    EventCannot_BeAdded_Modified_Deleted = 5110
    ''' <summary>"You do not have permission to {0} activities of type {1}."</summary>
    ActivityCannot_BeAdded_Modified_Deleted = 5111
    ''' <summary>"This {0} event cannot be {1}."</summary>
    EventVendorCannotBe_AddedModifiedDeleted = 33101
    ''' <summary>"This {0} activity cannot be {1}."</summary>
    ActivityVendorCannotBe_AddedModifiedDeleted = 33102
    ''' <summary>"This {0} event may not be {1} at this time."</summary>
    EventVendorMayNotBe_AddedModifiedDeleted = 33103
    ''' <summary>"This {0} activity may not be {1} at this time."</summary>
    ActivityMayNotBe_AddedModifiedDeleted = 33104
End Enum
