' Returns the field mappings for a question response row together with its caption, building a new
' FieldMappings on each call.
#Region " Imports "

Imports DRALENIA.BPDS.DataAccess

#End Region

Namespace Mapping

    ''' <summary>
    ''' Models the database mapping for APPOTHERQUESTIONRESPONSE
    ''' </summary>    
    Public Class AppOtherQuestionWithCaptionMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        ''' Returns the field mappings
        ''' </summary>
        ''' <returns>FieldMappings</returns>
        ''' <remarks></remarks>
        Public Shared Function GetMappings() As FieldMappings

            Dim map As New FieldMappings
            With map
                ' TableName holds two table names separated by a comma rather than a single table.
                .TableName = "APPOTHERQUESTIONRESPONSE, VQSQUESTION"
                .Add(New FieldMapping("FollowUpActivityId", "FOLLOWUPACTIVITYID", True, "Int32", DataType.DbInt))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.DbString, 6))
                ' The property VqsQuestionId reads the VQSOTHERQUESTIONID column, so the property
                ' and column names differ.
                .Add(New FieldMapping("VqsQuestionId", "VQSOTHERQUESTIONID", False, "Int32", DataType.DbInt))
                ' Response allows up to 4000 characters and Caption up to 100.
                .Add(New FieldMapping("Response", "RESPONSE", False, "String", DataType.DbString, 4000))
                .Add(New FieldMapping("Caption", "CAPTION", False, "String", DataType.DbString, 100))
            End With

            Return map

        End Function

    End Class

End Namespace
