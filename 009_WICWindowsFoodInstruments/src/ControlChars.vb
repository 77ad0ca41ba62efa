Partial Public Class CheckDocumentCustom

    ''' <summary>
    ''' The control character that starts every PCL and PJL command of the MICR check job.
    ''' </summary>
    Private NotInheritable Class ControlChars
        Public Const Esc As Char = ChrW(27)
    End Class

End Class
