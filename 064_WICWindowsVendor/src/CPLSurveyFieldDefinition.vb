' Adds one CurrentDatePlus21 mapping after the base constructor stores the data and adds the
' common mappings.
Imports WIC.MailMerge

Public Class CPLSurveyFieldDefinition

    Inherits CommonMailMergeFieldDefinition


    Public Sub New(ByVal Data As DRALENIA.BPDS.BusinessObjectCollection)

        MyBase.New(Data)

        Me.FieldMappings.Add(New MailMergeFieldMapping("CurrentDatePlus21", "CurrentDatePlus21"))

    End Sub

End Class
