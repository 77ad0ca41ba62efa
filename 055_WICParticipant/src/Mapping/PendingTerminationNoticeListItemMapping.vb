' Builds the list of field mappings that ties each property of a pending-termination list item to
' a column of the view. GetMappings makes a new FieldMappings on each call and sets its table
' name. It then adds one FieldMapping per column, reusing a single variable, and returns the
' filled collection. Each entry gives a property name, a column name, a type name, a DataType and
' a length.
#Region "Generated Code - Regions, Comments, and Debugger Attributes removed as needed"

Imports System
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    ''' <summary>
    ''' Maps V_PENDING_TERMINATION_NOTICES, combining notice, agency and household fields in one
    ''' row. All fields are passed False.
    ''' </summary>
    Public Class PendingTerminationNoticeListItemMapping
        Inherits MappingBase

        ''' <summary>
        ''' Shared, so callers need no instance; a new collection is built each call, so one
        ''' caller's result is never the same object as another's.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings

            Dim fs As FieldMappings = New FieldMappings()
            ' fm is reassigned by each New after the previous Add, so every added entry remains a
            ' separate instance.
            Dim fm As FieldMapping

            With fs
                .TableName = "V_PENDING_TERMINATION_NOTICES"

                ' Column strings mix all-capital forms such as STATEWICID with mixed-case forms
                ' such as ServiceSiteId, and each is passed exactly as written.
                fm = New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.CHARACTER, 8)
                .Add(fm)
                ' Date fields pass a length of 0, while character fields pass their maximum
                ' length.
                fm = New FieldMapping("NoticePeriodStartDate", "NOTICEPERIODSTARTDATE", False, "Date", DataType.DATE, 0)
                .Add(fm)
                fm = New FieldMapping("PendingTerminationDate", "PendingTerminationDate", False, "Date", DataType.DATE, 0)
                .Add(fm)
                ' PendingTerminationReason allows 135 characters, far more than any other text
                ' field in these mappings.
                fm = New FieldMapping("PendingTerminationReason", "PendingTerminationReason", False, "String", DataType.CHARACTER, 135)
                .Add(fm)
                fm = New FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DataType.CHARACTER, 3)
                .Add(fm)
                ' Both IDs are Int32 with a length of 0, the same length value the date fields
                ' pass.
                fm = New FieldMapping("CertificationId", "CertificationId", False, "Int32", DataType.INT32, 0)
                .Add(fm)
                ' The column name PendingCertificationID ends in capital ID, unlike
                ' CertificationId just above.
                fm = New FieldMapping("PendingCertificationID", "PendingCertificationID", False, "Int32", DataType.INT32, 0)
                .Add(fm)

                fm = New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.CHARACTER, 3)
                .Add(fm)
                fm = New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.CHARACTER, 50)
                .Add(fm)
                fm = New FieldMapping("AgencyAddress", "AgencyAddress", False, "String", DataType.CHARACTER, 50)
                .Add(fm)
                fm = New FieldMapping("AgencyZip", "AgencyZip", False, "String", DataType.CHARACTER, 9)
                .Add(fm)
                fm = New FieldMapping("AgencyTelephone", "AgencyTelephone", False, "String", DataType.CHARACTER, 30)
                .Add(fm)
                fm = New FieldMapping("AgencyCity", "AgencyCity", False, "String", DataType.CHARACTER, 30)
                .Add(fm)
                ' AgencyState allows 30 characters, while the household State below allows only 2.
                fm = New FieldMapping("AgencyState", "AgencyState", False, "String", DataType.CHARACTER, 30)
                .Add(fm)
                ' From here on the household and name fields match
                ' PendingCertificationListItemMapping property for property, column for column and
                ' length for length. Keep the two in step.
                fm = New FieldMapping("HouseholdId", "HOUSEHOLDID", False, "String", DataType.CHARACTER, 8)
                .Add(fm)
                ' For these household fields the property drops the Household prefix its column
                ' carries, so Address reads HouseholdAddress; every other entry uses one name for
                ' both.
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

            End With

            ' The returned collection holds 22 entries: 7 notice fields, 7 agency fields and 8
            ' household fields.
            Return fs

        End Function

    End Class
End Namespace
#End Region
