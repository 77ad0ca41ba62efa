' Builds the field list that binds a participant summary list item to the V_PARTICIPANTSUMMARY
' source. Each FieldMapping pairs a property name with a column name, a .NET type name, a DataType
' and a length. GetMappings returns a fresh FieldMappings set on every call. Every entry here
' passes False as the third argument, unlike the table mappings that follow. Several property
' names differ from their column names, so callers must match on the property name, not the
' column.
#Region "Generated Code - Regions, Comments, and Debugger Attributes removed as needed"

Imports System
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class ParticipantSummaryListItemMapping
        Inherits MappingBase

        ''' <summary>
        ''' Shared and stateless: each call builds a new FieldMappings, so changes a caller makes to
        ''' the returned set never reach later calls.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings

            Dim fs As FieldMappings = New FieldMappings()
            Dim fm As FieldMapping
            Dim ob As OrderbyClause = New OrderbyClause()

            With fs
                ' The table name is set before any Add, and every mapping below reads from this
                ' one source.
                .TableName = "V_PARTICIPANTSUMMARY"

                fm = New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.CHARACTER, 8)
                .Add(fm)
                fm = New FieldMapping("HouseholdId", "HOUSEHOLDID", False, "String", DataType.CHARACTER, 8)
                .Add(fm)
                fm = New FieldMapping("LastName", "LASTNAME", False, "String", DataType.CHARACTER, 25)
                .Add(fm)
                fm = New FieldMapping("FirstName", "FIRSTNAME", False, "String", DataType.CHARACTER, 20)
                .Add(fm)
                fm = New FieldMapping("MiddleInitial", "MIDDLEINITIAL", False, "String", DataType.CHARACTER, 1)
                .Add(fm)
                ' Date entries pass 0 as the length, while character entries give their width, for
                ' example 25 for LastName and 1 for MiddleInitial.
                fm = New FieldMapping("DateOfBirth", "DATEOFBIRTH", False, "Date", DataType.DATE, 0)
                .Add(fm)
                fm = New FieldMapping("CertStartDate", "CERTSTARTDATE", False, "Date", DataType.DATE, 0)
                .Add(fm)
                fm = New FieldMapping("CertEffectiveDate", "CERTEFFECTIVEDATE", False, "Date", DataType.DATE, 0)
                .Add(fm)
                fm = New FieldMapping("CertEndDate", "CERTENDDATE", False, "Date", DataType.DATE, 0)
                .Add(fm)
                ' The mail columns are exposed under shorter property names: MailADDRESS becomes
                ' Address, MailState becomes StateCd, MailZip becomes ZipCode and MailCity becomes
                ' City.
                fm = New FieldMapping("Address", "MailADDRESS", False, "String", DataType.CHARACTER, 50)
                .Add(fm)
                fm = New FieldMapping("StateCd", "MailState", False, "String", DataType.CHARACTER, 2)
                .Add(fm)
                fm = New FieldMapping("ZipCode", "MailZip", False, "String", DataType.CHARACTER, 9)
                .Add(fm)
                fm = New FieldMapping("City", "MailCity", False, "String", DataType.CHARACTER, 30)
                .Add(fm)
                ' CountyCd surfaces as CountyCode; the remaining entries reuse the column name as
                ' the property name.
                fm = New FieldMapping("CountyCode", "CountyCd", False, "String", DataType.CHARACTER, 3)
                .Add(fm)

                fm = New FieldMapping("Telephone1", "Telephone1", False, "String", DataType.CHARACTER, 10)
                .Add(fm)

                fm = New FieldMapping("AltAuthRepname", "AltAuthRepname", False, "String", DataType.CHARACTER, 48)
                .Add(fm)

                fm = New FieldMapping("Description", "Description", False, "String", DataType.CHARACTER, 20)
                .Add(fm)

                ' CertAssignedPriority is read as a one-character String, not as a number.
                fm = New FieldMapping("CertAssignedPriority", "CertAssignedPriority", False, "String", DataType.CHARACTER, 1)
                .Add(fm)
            End With

            Return fs

        End Function

    End Class
End Namespace
#End Region
