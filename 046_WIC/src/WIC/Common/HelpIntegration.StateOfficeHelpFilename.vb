Namespace WIC.Common

    Partial Public Class HelpIntegration

        ''' <summary>
        ''' The folder of the state office's help pages inside the help file, put in front of a page
        ''' name: StateOfficeHelpFilename &amp; "Generate_..._SCREEN.htm".
        ''' </summary>
        Public Const StateOfficeHelpFilename As String = "SO\"

    End Class

End Namespace
