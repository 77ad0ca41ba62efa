''' <summary>
''' Icons of the master calendar window: its own icon and the coloured balls of its toolbar,
''' handed to WIC.Common.ResourceManager.GetIcon.
''' </summary>
Public Enum ResourceIdentifiersEnum
    pageImage = 4043
    blackBall
    blueBall
    greenBall
    yellowBall
    orangeBall
    purpleBall
    redBall
    whiteBall
End Enum
