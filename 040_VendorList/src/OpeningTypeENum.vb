Namespace Global.WIC.Vendor

    ''' <summary>
    ''' The type of a closing trigger for an opening event (the ClosingFollowupActivity.Type code),
    ''' one of the OpeningProgramClosureType dictionary items. None: no type stored; Approved: the
    ''' event is closed by the chosen closing follow-up, which must be given; Disapproved and Event:
    ''' no closing follow-up.
    ''' </summary>
    Public Enum OpeningTypeENum
        None = 0
        Approved = 1
        Disapproved = 2
        [Event] = 3
    End Enum

End Namespace
