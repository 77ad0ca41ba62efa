' Binds a pending-certification list item to V_PendingCertifications. GetMappings returns a new
' FieldMappings on each call with seventeen entries. All of them pass False as the third argument,
' and none is tagged with a FieldTypeEnum role, so the set has no create or modify columns.
#Region "Generated Code - Regions, Comments, and Debugger Attributes removed as needed"

Imports System
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class PendingCertificationListItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim fs As FieldMappings = New FieldMappings()
            Dim fm As FieldMapping

            With fs
                .TableName = "V_PendingCertifications"

                ' StateWicId and HouseholdId keep the 8-character width they have in the other
                ' mappings.
                fm = New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.CHARACTER, 8)
                .Add(fm)
                fm = New FieldMapping("InCompleteReason", "IncomepleteReason", False, "String", DataType.CHARACTER, 35)
                .Add(fm)
                fm = New FieldMapping("CertStartDate", "CERTSTARTDATE", False, "Date", DataType.DATE, 0)
                .Add(fm)
                fm = New FieldMapping("AppointmentDate", "AppointmentDate", False, "Date", DataType.DATE, 0)
                .Add(fm)
                ' Site and agency each arrive as a 50-character name paired with a 3-character id.
                fm = New FieldMapping("ServiceSiteName", "ServiceSiteName", False, "String", DataType.CHARACTER, 50)
                .Add(fm)
                fm = New FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DataType.CHARACTER, 3)
                .Add(fm)
                fm = New FieldMapping("HouseholdId", "HOUSEHOLDID", False, "String", DataType.CHARACTER, 8)
                .Add(fm)
                ' The address block reads the Household-prefixed columns but exposes them as
                ' Address, State, Zip and City. The participant summary instead uses StateCd and
                ' ZipCode over its Mail-prefixed columns.
                fm = New FieldMapping("Address", "HouseholdAddress", False, "String", DataType.CHARACTER, 50)
                .Add(fm)
                fm = New FieldMapping("State", "HouseholdState", False, "String", DataType.CHARACTER, 2)
                .Add(fm)
                fm = New FieldMapping("Zip", "HouseholdZip", False, "String", DataType.CHARACTER, 9)
                .Add(fm)
                fm = New FieldMapping("City", "HouseholdCity", False, "String", DataType.CHARACTER, 30)
                .Add(fm)
                fm = New FieldMapping("FirstName", "FirstName", False, "String", DataType.CHARACTER, 20)
                .Add(fm)
                fm = New FieldMapping("LastName", "LastName", False, "String", DataType.CHARACTER, 25)
                .Add(fm)
                fm = New FieldMapping("MiddleInitial", "MiddleInitial", False, "String", DataType.CHARACTER, 1)
                .Add(fm)
                fm = New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.CHARACTER, 50)
                .Add(fm)
                fm = New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.CHARACTER, 3)
                .Add(fm)
                ' TelephoneNo is 13 characters wide, against 10 for Telephone1 in the participant
                ' summary mapping.
                fm = New FieldMapping("TelephoneNo", "TelephoneNo", False, "String", DataType.CHARACTER, 13)
                .Add(fm)

            End With

            Return fs

        End Function

    End Class
End Namespace
#End Region
