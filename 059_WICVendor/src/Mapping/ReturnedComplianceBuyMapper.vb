' Declares the column mappings for four tables about returned compliance buys and returned food
' instruments. Each class has a Shared GetMappings that builds a new FieldMappings. That
' collection names the table and, for each property, gives its column, type string, DataType and,
' where passed, a field type tag or value generator. The classes share no state, and every call
' starts from an empty collection, so a caller may change the result without affecting later
' calls. Only ReturnedComplianceBuyCheckMapping attaches a ValueGenerator, set to run the
' GetNextValue function on insert for its key. The property ReturnedId maps to
' RETURNEDCOMPLIANCEBUYFIID in the violation and FI mappings but to RETURNEDID in
' ReturnedComplianceBuyMapping.
Imports System.Threading
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS

Namespace Mapping

    ''' <summary>
    ''' Maps RETURNEDCOMPLIANCEBUYVIOLATION. Its ReturnedId property uses the column name
    ''' RETURNEDCOMPLIANCEBUYFIID, the same name as the key column of
    ''' ReturnedComplianceBuyCheckMapping below.
    ''' </summary>
    Public Class ReturnedCompCheckViolationMapping
        Inherits MappingBase

        ''' <summary>
        ''' Shadows on a Shared member hides MappingBase's GetMappings only when the call names this
        ''' class. A call written through MappingBase binds at compile time to the base member and
        ''' never reaches this mapping, and the same holds for every class in this document.
        ''' </summary>
        Public Shared Shadows Function GetMappings() As FieldMappings

            Dim mapping = New FieldMappings
            With mapping
                .TableName = "RETURNEDCOMPLIANCEBUYVIOLATION"

                'Key fields
                .Add(New FieldMapping("ViolationId", "VIOLATIONID", False, "Int32", DataType.Decimal, 9))
                ' ReturnedId passes True as the third argument and carries the ForeignKey tag.
                ' ViolationTypeCode is the only other entry in this mapping that passes True.
                .Add(New FieldMapping("ReturnedId", "RETURNEDCOMPLIANCEBUYFIID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ForeignKey))

                'Non key fields
                .Add(New FieldMapping("ViolationTypeCode", "VIOLATIONTYPE", True, "String", DataType.String, 3))
                ' VENDORID is declared as a String of size 6 here and in every mapping in this
                ' document, so a change to that column must be repeated in each one.
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))

                ' UPDATERECORD carries no field type tag. The four audit columns after it are
                ' tagged CreateUserId, CreateDTTM, ModifyUserId and ModifyDTTM, and filling them
                ' is left to whatever consumes these tags.
                .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDTTM))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDTTM))

            End With

            Return mapping
        End Function
    End Class

    Public Class ReturnedComplianceBuyCheckMapping
        Inherits MappingBase

        Public Shared Shadows Function GetMappings() As FieldMappings

            'Use ValueGenerator to populate the ReturnedId key field
            Dim funcValue = New ValueGenerator
            ' The generator is set to the Function method with GetNextValue as the function.
            ' Together with On = OnInsert, it is tied to inserts of this table.
            funcValue.By = ValueGenerator.Method.Function

            funcValue.Function = "GetNextValue"

            'The following parameters are listed in order they are executed in the function
            funcValue.Parameters.Add("keycode", "ReturnedComplianceBuyFI")
            ' Thread.CurrentPrincipal.Identity.Name is read once, when GetMappings runs, and that
            ' string is what gets stored as the parameter. A mapping built on one thread and used
            ' later therefore carries the name current at build time. If the thread has no
            ' principal or identity, this line throws and no mapping is returned.
            funcValue.Parameters.Add("ModifyUserId", Thread.CurrentPrincipal.Identity.Name)
            funcValue.Parameters.Add("ReturnedComplianceBuyFIId", "")

            funcValue.On = ValueGenerator.Mode.OnInsert

            ' The output name matches the last parameter added above, not the ReturnedId property
            ' the generator is attached to. Renaming either one breaks that match.
            funcValue.OutputPropertyName = "ReturnedComplianceBuyFIId"

            Dim mapping = New FieldMappings

            With mapping
                .TableName = "RETURNEDCOMPLIANCEBUYFI"

                'Key fields
                .Add(New FieldMapping("ReturnedId", "RETURNEDCOMPLIANCEBUYFIID", True, "Int32", DataType.Decimal, 0, funcValue))
                ' The ForeignKey tag is given to every DataType.Decimal field in this mapping
                ' except ReturnedId, including the four amount columns and FoodDisposition. The
                ' tag alone therefore does not mark a reference here.
                .Add(New FieldMapping("ReturnedComplianceBuyId", "RETURNEDCOMPLIANCEBUYID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ForeignKey))

                'Non key fields
                .Add(New FieldMapping("FoodInstrumentId", "FOODINSTRUMENTID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ForeignKey))
                .Add(New FieldMapping("SequenceCode", "SEQUENCE", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ForeignKey))

                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                .Add(New FieldMapping("ProgramCode", "PROGRAMCODE", False, "String", DataType.String, 1))
                .Add(New FieldMapping("DeliverySystemType", "DELIVERYSYSTEMTYPE", False, "String", DataType.String, 1))
                .Add(New FieldMapping("SerialNo", "SERIALNO", False, "String", DataType.String, 8))
                .Add(New FieldMapping("ReturnedStatusCode", "RETURNEDSTATUS", False, "String", DataType.String, 2))
                .Add(New FieldMapping("UsedDate", "USEDDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("BankDate", "BANKDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("RedeemedAmount", "REDEEMEDAMOUNT", False, "Decimal", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ForeignKey))
                .Add(New FieldMapping("ShelfAmount", "SHELFAMOUNT", False, "Decimal", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ForeignKey))
                .Add(New FieldMapping("PurchaseAmount", "PURCHASEAMOUNT", False, "Decimal", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ForeignKey))
                .Add(New FieldMapping("ScannerAmount", "SCANNERAMOUNT", False, "Decimal", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ForeignKey))
                .Add(New FieldMapping("ActionDate", "ACTIONDATE", False, "Date", DataType.DateTime, 0))

                .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))
                .Add(New FieldMapping("FromOutsideOfSystem", "FROMOUTSIDEOFSYSTEM", False, "String", DataType.String, 1))
                .Add(New FieldMapping("OutsideEntity", "OUTSIDEENTITY", False, "String", DataType.String, 50))
                ' The column name FoodDisposition is written in mixed case, unlike the uppercase
                ' names around it, and is passed on exactly as written.
                .Add(New FieldMapping("FoodDisposition", "FoodDisposition", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ForeignKey))

                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDTTM))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDTTM))
                .Add(New FieldMapping("InvestigatorId", "INVESTIGATORID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ForeignKey))

            End With

            Return mapping
        End Function
    End Class

    ''' <summary>
    ''' The key ReturnedId maps to RETURNEDID and has no field type tag or value generator. Nothing
    ''' in this class supplies its value, unlike the generated key of the FI mapping.
    ''' </summary>
    Public Class ReturnedComplianceBuyMapping
        Inherits MappingBase

        Public Shared Shadows Function GetMappings() As FieldMappings

            Dim mapping = New FieldMappings
            With mapping
                .TableName = "RETURNEDCOMPLIANCEBUY"

                'Key fields
                .Add(New FieldMapping("ReturnedId", "RETURNEDID", True, "Int32", DataType.Decimal, 0))

                'Non key fields
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                ' Comments is a String of size 4000. MeetingTime is kept as a separate String of
                ' size 4 next to the MEETINGDATE date column.
                .Add(New FieldMapping("Comments", "COMMENTS", False, "String", DataType.String, 4000))
                .Add(New FieldMapping("MeetingDate", "MEETINGDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("MeetingTime", "MEETINGTIME", False, "String", DataType.String, 4))

                .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                ' The create-date property is spelled Createdttm in this mapping, where the
                ' sibling mappings use CreateDate for the same CREATEDTTM column.
                .Add(New FieldMapping("Createdttm", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDTTM))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDTTM))

            End With

            Return mapping
        End Function
    End Class

    ''' <summary>
    ''' Maps RETURNEDFI. Both key-section fields, ReturnedFIBundleId and FoodIntrumentId, pass True
    ''' as the third argument. FOODINSTRUMENTID is the same column name used in
    ''' ReturnedComplianceBuyCheckMapping.
    ''' </summary>
    Public Class ReturnedCheckMapping
        Inherits MappingBase

        Public Shared Shadows Function GetMappings() As FieldMappings

            Dim mapping = New FieldMappings
            With mapping
                .TableName = "RETURNEDFI"

                'Key fields

                .Add(New FieldMapping("ReturnedFIBundleId", "RETURNEDFIBUNDLEID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ForeignKey))
                .Add(New FieldMapping("FoodIntrumentId", "FOODINSTRUMENTID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ForeignKey))

                'Non key fields
                .Add(New FieldMapping("IssueDate", "ISSUEDDATE", False, "Date", DataType.DateTime))
                ' IssueDate and PrintedFDTU use the shorter FieldMapping overload, with no numeric
                ' argument and no field type tag, while the other date fields in this file pass 0.
                .Add(New FieldMapping("PrintedFDTU", "PRINTEDFDTU", False, "Date", DataType.DateTime))
                .Add(New FieldMapping("OriginalPayAmount", "ORIGINALPAYAMOUNT", False, "Decimal", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ForeignKey))
                .Add(New FieldMapping("AdjustedPayAmount", "ADJUSTEDPAYAMOUNT", False, "Decimal", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ForeignKey))
                .Add(New FieldMapping("ReasonDeniedCode", "REASONDENIED", False, "String", DataType.String, 3))
                .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDTTM))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDTTM))
            End With

            Return mapping
        End Function
    End Class
End Namespace
