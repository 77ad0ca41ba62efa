''' <summary>
''' Tree node subtype
''' </summary>    
Public Enum TreeNodeSubTypeEnum
    ''' <summary>
    ''' Implicit values start at 0 here, so reordering members renumbers them.
    ''' </summary>
    tnsViolation

    tnsMonitoringVisit

    tnsOther

End Enum
