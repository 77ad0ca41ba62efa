Namespace WIC.Common

    Partial Public Class ResourceManager

        ''' <summary>
        ''' Icon of the adjunctive eligibility window (a person's properties being edited).
        ''' </summary>
        Public Const wic_edit_personal_properties As Integer = IconResourceLocatorTypeEnum.UserProfile

    End Class

End Namespace
