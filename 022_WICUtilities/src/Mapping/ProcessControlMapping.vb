' Builds the table of column mappings that ties each ProcessControlListItem member to a column of
' the PROCESSCONTROL table. The shared GetMappings call is the only entry point. It creates a new
' FieldMappings, sets the table name, adds one FieldMapping per column inside a With block and
' returns the collection. Nothing is stored between calls, so no call order matters. The 34
' entries cover month-end dates, calendar, federal and state period start and stop dates, the FM
' report and issuance month numbers and year, an archive date and four audit columns.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
''' <summary>
''' Only the shared GetMappings is declared here, so callers read the mappings without creating an
''' instance of this class.
''' </summary>
Public Class ProcessControlMapping
    Inherits Base.MappingBase
    ''' <summary>Gets the Field Mappings for the database that map to the fields of ProcessControlListItem</summary>
    Public Shared Function GetMappings() As FieldMappings
        ' A fresh collection is built on every call and nothing is cached. A caller that adds to
        ' or edits the returned mappings changes only its own copy, and all 34 entries are rebuilt
        ' each time the method runs.
        Dim Mappings As New FieldMappings

        ' The id and the five FM numeric columns pass FieldTypeEnum.Value. The four audit columns
        ' at the end pass CreatedBy, CreatedTimestamp, ModifiedBy or ModifiedTimestamp. Every date
        ' entry leaves that argument out and so takes the constructor's default.
        With Mappings
            ' Each Add below follows one pattern worth keeping when adding a column. The first
            ' string is the member name and the second is the column. The third argument is True
            ' only for ProcessControlId. Dates use type name "Date" with DataType.DateTime and
            ' length 0. ProcessControlId and the FM month and year columns use "Decimal" with
            ' DataType.Long. The two user id columns are strings of length 20.
            .TableName = "PROCESSCONTROL"
            'ProcessControlListItem----------------------------------------------------------------------------------------
            'Mapping for 'ProcessControlListItem.ProcessControlId'
            .Add(New FieldMapping("ProcessControlId", "PROCESSCONTROLID", True, "Decimal", DataType.Long, 0, FieldMapping.FieldTypeEnum.Value))

            'Mapping for 'ProcessControlListItem.NextMonthEndDate'
            .Add(New FieldMapping("NextMonthEndDate", "NEXTMONTHENDDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.CurrentMonthEndDate'
            .Add(New FieldMapping("CurrentMonthEndDate", "CURRENTMONTHENDDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.PriorMonthEndDate'
            .Add(New FieldMapping("PriorMonthEndDate", "PRIORMONTHENDDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.CloseMonthEndDate'
            .Add(New FieldMapping("CloseMonthEndDate", "CLOSEMONTHENDDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.CalendarMonthEndDate'
            .Add(New FieldMapping("CalendarMonthEndDate", "CALMONTHENDDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.CalendarCurrentQtrStartDate'
            .Add(New FieldMapping("CalendarCurrentQtrStartDate", "CALCURQTRSTARTDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.CalendarCurrentQtrStopDate'
            .Add(New FieldMapping("CalendarCurrentQtrStopDate", "CALCURQTRSTOPDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.CalendarCurrentHalfYearStartDate'
            .Add(New FieldMapping("CalendarCurrentHalfYearStartDate", "CALCURHALFYRSTARTDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.CalendarCurrentHalfyearStopDate'
            .Add(New FieldMapping("CalendarCurrentHalfyearStopDate", "CALCURHALFYRSTOPDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.CalendarCurrentYearStartDate'
            .Add(New FieldMapping("CalendarCurrentYearStartDate", "CALCURYRSTARTDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.CalendarCurrentYearStopDate'
            .Add(New FieldMapping("CalendarCurrentYearStopDate", "CALCURYRSTOPDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.FederalCurrentQtrStartDate'
            .Add(New FieldMapping("FederalCurrentQtrStartDate", "FEDCURQTRSTARTDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.FederalCurrentQtrStopDate'
            .Add(New FieldMapping("FederalCurrentQtrStopDate", "FEDCURQTRSTOPDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.FederalCurrentHalfYearStartDate'
            .Add(New FieldMapping("FederalCurrentHalfYearStartDate", "FEDCURHALFYRSTARTDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.FedCurrentHalfyearStopDate'
            .Add(New FieldMapping("FedCurrentHalfyearStopDate", "FEDCURHALFYRSTOPDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.FederalCurrentYearStartDate'
            .Add(New FieldMapping("FederalCurrentYearStartDate", "FEDCURYRSTARTDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.FederalCurrentYearStopDate'
            .Add(New FieldMapping("FederalCurrentYearStopDate", "FEDCURYRSTOPDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.StateCurrentQtrStartDate'
            .Add(New FieldMapping("StateCurrentQtrStartDate", "STATECURQTRSTARTDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.StateCurrentQtrStopDate'
            .Add(New FieldMapping("StateCurrentQtrStopDate", "STATECURQTRSTOPDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.StateCurrentHalfYearStartDate'
            .Add(New FieldMapping("StateCurrentHalfYearStartDate", "STATECURHALFYRSTARTDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.StateCurrentHalfYearStopDate'
            .Add(New FieldMapping("StateCurrentHalfYearStopDate", "STATECURHALFYRSTOPDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.StateCurrentYearStartDate'
            .Add(New FieldMapping("StateCurrentYearStartDate", "STATECURYRSTARTDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.StateCurrentYearStopDate'
            .Add(New FieldMapping("StateCurrentYearStopDate", "STATECURYRSTOPDT", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.FMRptStartMonth'
            .Add(New FieldMapping("FMRptStartMonth", "FMRPTSTARTMM", False, "Decimal", DataType.Long, 0, FieldMapping.FieldTypeEnum.Value))

            'Mapping for 'ProcessControlListItem.FMRptEndMonth'
            .Add(New FieldMapping("FMRptEndMonth", "FMRPTENDMM", False, "Decimal", DataType.Long, 0, FieldMapping.FieldTypeEnum.Value))

            'Mapping for 'ProcessControlListItem.FMIssStartMonth'
            .Add(New FieldMapping("FMIssStartMonth", "FMISSSTARTMM", False, "Decimal", DataType.Long, 0, FieldMapping.FieldTypeEnum.Value))

            'Mapping for 'ProcessControlListItem.FMIssEndMonth'
            .Add(New FieldMapping("FMIssEndMonth", "FMISSENDMM", False, "Decimal", DataType.Long, 0, FieldMapping.FieldTypeEnum.Value))

            'Mapping for 'ProcessControlListItem.FMYear'
            .Add(New FieldMapping("FMYear", "FMYR", False, "Decimal", DataType.Long, 0, FieldMapping.FieldTypeEnum.Value))

            'Mapping for 'ProcessControlListItem.FIArchiveDate'
            .Add(New FieldMapping("FIArchiveDate", "FIARCHIVEDATE", False, "Date", DataType.DateTime, 0))

            'Mapping for 'ProcessControlListItem.CreateUserId'
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreatedBy))

            'Mapping for 'ProcessControlListItem.CreateDate'
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreatedTimestamp))

            'Mapping for 'ProcessControlListItem.ModifyUserId'
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifiedBy))

            'Mapping for 'ProcessControlListItem.ModifyDate'
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifiedTimestamp))

        End With

        ' The entries are plain string literals that the compiler does not check against
        ' ProcessControlListItem or the table. Renaming a member or a column means editing the
        ' matching string in its Add call by hand.
        Return Mappings

    End Function

End Class
End Namespace
