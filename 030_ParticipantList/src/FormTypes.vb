Namespace Global.WIC.Common

    ''' <summary>
    ''' The screen that opens the initial contact dialog (WIC.Windows.Common.frmInitialContact
    ''' .CallingForm); the value is the number that dialog tests for.
    ''' </summary>
    Public Enum FormTypes
        Prescreen = 5
    End Enum

End Namespace
