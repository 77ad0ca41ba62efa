Namespace Resources

    ''' <summary>
    ''' Ids of the messages in the WIC resource file (WIC.Common.ResourceManager.GetString) that
    ''' this part names.
    ''' </summary>
    Public Class MessageIds

        ''' <summary>"There are no other household members."</summary>
        Public Const Id10031 As Decimal = 10031D

    End Class

End Namespace
