''' <summary>
''' Numbers of the WIC.Common.ResourceManager messages that the counselor contact forms fill
''' with a control's label.
''' </summary>
Public Enum MessagesEnum
    ''' <summary>"{Control Label} is required."</summary>
    ControlIsRequired = 10010
    ''' <summary>"{control label} is not valid."</summary>
    ControlIsInvalid = 10202
End Enum
