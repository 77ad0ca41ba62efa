' Defines how breastfeeding counselor, contact, contact-topic, referral and inventory-issue
' objects map onto database tables and views, as lists of property-to-column pairs. Each class has
' a shared GetMappings that builds a new FieldMappings on every call, sets TableName, adds one
' FieldMapping per property (property name, column name, a flag, .NET type name, column data type,
' width, and optionally a role tag or value generator) and returns it. Three classes attach a
' ValueGenerator to their id field so that a named function fills the id when a row is inserted.
' Machine id and user name values are read when GetMappings runs, so any caller that keeps a
' returned instance keeps the values from that call. Some list mappings also set a default sort
' order.
Imports Wic.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Namespace Mapping
''' <summary>
''' Read mapping for contact rows from V_BFContactTopics; no field here carries a generator or a
''' role tag, and the third argument is False on every field.
''' </summary>
Public Class BFCounselorContactListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase  
    
    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings

        With mappings
            .TableName = "V_BFContactTopics"
            .Add(New FieldMapping("BFCounselorId", "BFCOUNSELORID", False, "Int32", DataType.IntType, 0))
            .Add(New FieldMapping("BFCounselorContactID", "BFCOUNSELORCONTACTID", False, "Int32", DataType.IntType, 0))
            ' The property name and the column name differ here, so code filtering or sorting on
            ' counselor name must use BFCounselorName, not the column name.
            .Add(New FieldMapping("BFCounselorName", "CounselorName", False, "String", DataType.Varchar, 50))
            .Add(New FieldMapping("Referred", "REFERRED", False, "Boolean", DataType.Varchar, 1))
            .Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.Varchar, 8))
            .Add(New FieldMapping("ContactDate", "CONTACTDATE", False, "Date", DataType.Datetime, 0))
            ' The property is CreatedDate while the editable contact mapping exposes the same
            ' CREATEDTTM column as CreateDate, so code moving between the two mappings must switch
            ' names.
            .Add(New FieldMapping("CreatedDate", "CREATEDTTM", False, "Date", DataType.Datetime, 0))
            .Add(New FieldMapping("ContactType", "ContactType", False, "String", DataType.Varchar, 10))

            ' Appends to the OrderBy that FieldMappings already holds; the key is the property
            ' name, and Descending puts a later contact date ahead of an earlier one.
            .OrderBy.Add("ContactDate", SortDirection.Descending)
        End With

        Return mappings
    End Function
End Class

End Namespace
Namespace Mapping
Public Class BFCounselorContactMapping
    Inherits Base.MappingBase

    Public Shared Function GetMappings() As FieldMappings
        ' Generator that fills BFCounselorContactId when a new contact row is inserted.
        Dim generator As ValueGenerator
        Dim mappings As New FieldMappings

        generator = New ValueGenerator
        generator.By = ValueGenerator.Method.ByMethod
        generator.Function = "GetNextParticipantConsignmentId"
        ' GetMachineId runs each time GetMappings is called, and its result is stored in this
        ' generator's parameters for that mappings instance.
        generator.Parameters.Add("MachineId", Utilities.GetMachineId())
        ' Added with an empty value under the same name as OutputPropertyName below, after
        ' MachineId, so the parameters stay in that order.
        generator.Parameters.Add("BFCounselorContactId", "")
        ' Mode.Insert limits the generator to inserts; updates keep the existing id.
        generator.On = ValueGenerator.Mode.Insert
        generator.OutputPropertyName = "BFCounselorContactId"

        With mappings
            .TableName = "BFCOUNSELORCONTACT"
            ' The only field in this mapping with True as its third argument, and the only one
            ' given the generator as its last argument.
            .Add(New FieldMapping("BFCounselorContactId", "BFCOUNSELORCONTACTID", True, "Int32", DataType.IntType, 0, generator))

            ' Width 8 for StateWicId matches every other mapping here that carries this field, so
            ' values move between them without truncation.
            .Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.Varchar, 8))

            .Add(New FieldMapping("ContactDate", "CONTACTDATE", False, "Date", DataType.Datetime, 0))

            ' The only MustSet field in this mapping; it ties each contact to a row of BFCOUNSELOR
            ' through the shared id.
            .Add(New FieldMapping("BFCounselorId", "BFCOUNSELORID", False, "Int32", DataType.IntType, 0, FieldMapping.FieldTypeEnum.MustSet))

            .Add(New FieldMapping("WicStatusCode", "WICSTATUS", False, "String", DataType.Varchar, 1))

            ' A Boolean property stored in a one-character column; the conversion between the two
            ' is left to the base mapping layer.
            .Add(New FieldMapping("Referred", "REFERRED", False, "Boolean", DataType.Varchar, 1))

            ' The four audit fields are tagged CreateUser, CreateDate, ModifyUser and ModifyDate
            ' so the base layer can tell them apart from ordinary data; user columns are 20
            ' characters wide.
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Datetime, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Datetime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            .Add(New FieldMapping("ContactType", "ContactType", False, "String", DataType.Varchar, 10))
        End With

        Return mappings
    End Function
End Class
End Namespace
Namespace Mapping
''' <summary>
''' Link table between a contact and a topic; both ids are True and MustSet and neither has a
''' generator, so a row needs both ids already known before it is saved.
''' </summary>
Public Class BFCounselorContactTopicMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase  
    
    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings

        With mappings
            .TableName = "BFCOUNSELORCONTACTTOPIC"
            .Add(New FieldMapping("BFCounselorContactId", "BFCOUNSELORCONTACTID", True, "Int32", DataType.IntType, 0, FieldMapping.FieldTypeEnum.MustSet))
            .Add(New FieldMapping("BFContactTopicId", "BFCONTACTTOPICID", True, "Int32", DataType.IntType, 0, FieldMapping.FieldTypeEnum.MustSet))

            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Datetime, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Datetime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return mappings
    End Function
End Class
End Namespace
Namespace Mapping
Public Class BFCounselorMapping
    Inherits Base.MappingBase


    ''' <summary>
    ''' Builds the counselor mapping with a generator shaped like the contact one, using the same
    ''' function name but BFCounselorId as the id parameter and output.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings
        Dim generator As ValueGenerator
        Dim mappings As New FieldMappings

        generator = New ValueGenerator
        generator.By = ValueGenerator.Method.ByMethod
        generator.Function = "GetNextParticipantConsignmentId"
        ' Read once per GetMappings call, as in the contact mapping.
        generator.Parameters.Add("MachineId", Utilities.GetMachineId())
        generator.Parameters.Add("BFCounselorId", "")
        generator.On = ValueGenerator.Mode.Insert
        generator.OutputPropertyName = "BFCounselorId"

        With mappings
            .TableName = "BFCOUNSELOR"
            ' Type name "Integer" is the Visual Basic alias for Int32, so this field has the same
            ' type as the Int32 ids elsewhere.
            .Add(New FieldMapping("BFCounselorId", "BFCOUNSELORID", True, "Integer", DataType.IntType, 0, generator))
            .Add(New FieldMapping("LastName", "LASTNAME", False, "String", DataType.Varchar, 25))
            .Add(New FieldMapping("FirstName", "FIRSTNAME", False, "String", DataType.Varchar, 20))
            ' Property MI is stored in MIDDLEINITIAL, one character wide.
            .Add(New FieldMapping("MI", "MIDDLEINITIAL", False, "String", DataType.Varchar, 1))
            .Add(New FieldMapping("UserId", "USERID", False, "String", DataType.Varchar, 20))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Datetime, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Datetime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return mappings
    End Function
End Class
End Namespace
''' <summary>
''' Declares no members and no base class, and sits outside the Mapping namespace.
''' </summary>
Public Class BreastPumpInventoryListItemMapping
   
End Class
Namespace Mapping
''' <summary>
''' Read mapping for issued, serial-numbered items from V_Inventory_Issued, joining the item with
''' participant, agency, site and product details.
''' </summary>
Public Class BreastpumpIssueListItemMapping
    Inherits Base.MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings

        With mappings
            .TableName = "V_Inventory_Issued"

            .Add(New FieldMapping("SerialNumber", "SerialNbr", False, "String", DataType.Varchar, 20))
            .Add(New FieldMapping("ReturnedDate", "ReturnedDate", False, "Date", DataType.Datetime, 0))
            ' DeliveryDate reads ActDelivDate; the referral mapping exposes the same column name
            ' as ActualDeliveryDate.
            .Add(New FieldMapping("DeliveryDate", "ActDelivDate", False, "Date", DataType.Datetime, 0))
            .Add(New FieldMapping("ReturnedReason", "ReturnedReason", False, "String", DataType.Varchar, 135))
            .Add(New FieldMapping("ParticipantAddress", "HouseholdAddress", False, "String", DataType.Varchar, 50))
            .Add(New FieldMapping("ParticipantCity", "HouseholdCity", False, "String", DataType.Varchar, 30))
            .Add(New FieldMapping("ParticipantState", "HouseholdState", False, "String", DataType.Varchar, 2))
            .Add(New FieldMapping("ParticipantZip", "HouseholdZip", False, "String", DataType.Varchar, 9))
            .Add(New FieldMapping("ParticipantTelephone", "Telephone", False, "String", DataType.Varchar, 10))
            .Add(New FieldMapping("StateWicId", "StateWicId", False, "String", DataType.Varchar, 8))
            .Add(New FieldMapping("IssueDate", "IssuedDate", False, "Date", DataType.Datetime, 0))
            .Add(New FieldMapping("CustomerID", "CustomerId", False, "Int32", DataType.IntType, 9))
            .Add(New FieldMapping("FirstName", "FirstName", False, "String", DataType.Varchar, 20))
            .Add(New FieldMapping("LastName", "LastName", False, "String", DataType.Varchar, 25))
            .Add(New FieldMapping("MiddleInitial", "MiddleInitial", False, "String", DataType.Varchar, 1))
            .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.Varchar, 3))
            .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.Varchar, 50))
            .Add(New FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DataType.Varchar, 3))
            .Add(New FieldMapping("ServiceSiteName", "ServiceSiteName", False, "String", DataType.Varchar, 50))
            ' ProductClass and ProductSubClass read columns named Class and SubClass, so sorting
            ' or filtering must use the property names.
            .Add(New FieldMapping("ProductClass", "Class", False, "String", DataType.Varchar, 2))
            .Add(New FieldMapping("ProductSubClass", "SubClass", False, "String", DataType.Varchar, 2))
            .Add(New FieldMapping("ManufacturerName", "ManufacturerName", False, "String", DataType.Varchar, 30))
            .Add(New FieldMapping("Brand", "Brand", False, "String", DataType.Varchar, 30))
            .Add(New FieldMapping("BrandType", "BrandType", False, "String", DataType.Varchar, 30))
            ' BrandTypeId is the only MustSet field in this mapping and reads
            ' ManufacturerBrandTypeId.
            .Add(New FieldMapping("BrandTypeId", "ManufacturerBrandTypeId", False, "Int32", DataType.IntType, 9, FieldMapping.FieldTypeEnum.MustSet))
            .Add(New FieldMapping("Quantity", "Quantity", False, "Int32", DataType.IntType, 5))
            .Add(New FieldMapping("ProductSubClassUse", "SubClassUse", False, "String", DataType.Varchar, 1))
            .Add(New FieldMapping("ProductSubClassType", "SubClassType", False, "String", DataType.Varchar, 1))
            .Add(New FieldMapping("NonWicWomanID", "NonWicWomanID", False, "String", DataType.IntType, 9))

        End With

        Return mappings
    End Function
End Class
End Namespace
Namespace Mapping
Public Class BFContactReferralListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase  
    
    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings
        ' A separate OrderbyClause is filled and then assigned, unlike the list-item mapping
        ' above, which adds to the existing OrderBy.
        Dim orderBy As New OrderbyClause

        With mappings
            .TableName = "V_BFCOUNSELOR_CONTACT_REFERRALS"

            .Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.Varchar, 8))
            .Add(New FieldMapping("ParticipantName", "PARTICIPANTNAME", False, "String", DataType.Varchar, 50))
            .Add(New FieldMapping("ActualDeliveryDate", "ACTDELIVDATE", False, "Date", DataType.Datetime, 0))
            .Add(New FieldMapping("IsReferred", "REFERRED", False, "Boolean", DataType.Varchar, 1))
            .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.Varchar, 3))
            .Add(New FieldMapping("AgencyName", "AGENCYNAME", False, "String", DataType.Varchar, 50))
            .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.Varchar, 3))
            .Add(New FieldMapping("ServiceSiteName", "SERVICESITENAME", False, "String", DataType.Varchar, 50))
            ' Column width 48 here, against 50 for the counselor name in the contact list mapping.
            .Add(New FieldMapping("BFCounselorName", "COUNSELORNAME", False, "String", DataType.Varchar, 48))
            .Add(New FieldMapping("BFCounselorContactDate", "CONTACTDATE", False, "Date", DataType.Datetime, 0))
            .Add(New FieldMapping("BFCounselorId", "BFCOUNSELORID", False, "Int32", DataType.IntType, 9, FieldMapping.FieldTypeEnum.MustSet))


            ' Keys go in as site, counselor name, then participant name, all ascending and all by
            ' property name rather than column name.
            orderBy.Add("ServiceSiteId", SortDirection.Ascending)
            orderBy.Add("BFCounselorName", SortDirection.Ascending)
            orderBy.Add("ParticipantName", SortDirection.Ascending)
            ' Assigning replaces the OrderBy that the new FieldMappings began with, so only these
            ' three keys remain.
            mappings.OrderBy = orderBy

        End With

        Return mappings
    End Function
End Class
End Namespace
Namespace Mapping
Public Class BFContactTopicMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase  
    
    Public Shared Function GetMappings() As FieldMappings
        ' Despite its name, this generator fills BFContactTopicId on insert.
        Dim modifyUserId As ValueGenerator
        Dim mappings As New FieldMappings

        modifyUserId = New ValueGenerator
        modifyUserId.By = ValueGenerator.Method.ByMethod
        ' Uses GetNextValue with KeyCode "BFContactTopic", unlike the counselor and contact
        ' generators, which call GetNextParticipantConsignmentId with the machine id.
        modifyUserId.Function = "GetNextValue"
        modifyUserId.Parameters.Add("KeyCode", "BFContactTopic")
        ' Thread.CurrentPrincipal.Identity.Name is read when GetMappings runs, so the user name
        ' stored in this parameter is the one on the calling thread at that moment, not at insert
        ' time.
        modifyUserId.Parameters.Add("ModifyUserId", Threading.Thread.CurrentPrincipal.Identity.Name)
        ' Empty value under the output property name, following the same pattern as the other
        ' generators.
        modifyUserId.Parameters.Add("BFContactTopicId", "")
        modifyUserId.On = ValueGenerator.Mode.Insert
        modifyUserId.OutputPropertyName = "BFContactTopicId"

        With mappings
            .TableName = "BFCONTACTTOPIC"

            .Add(New FieldMapping("BFContactTopicId", "BFCONTACTTOPICID", True, "Int32", DataType.IntType, 0, modifyUserId))
            .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.Varchar, 50))
            ' IsActive is a Boolean kept in a one-character ACTIVE column.
            .Add(New FieldMapping("IsActive", "ACTIVE", False, "Boolean", DataType.Varchar, 1))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Datetime, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Datetime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return mappings
    End Function
End Class

End Namespace
Namespace Mapping
Public Class BFInitiationListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase  
    
    ''' <summary>
    ''' Returns a new FieldMappings with no table name, fields or sort order set, because the With
    ''' block is empty.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings

        With mappings
           
        End With

        Return mappings
    End Function
End Class
End Namespace
Namespace Mapping
''' <summary>
''' Read mapping for issued items from V_INVENTORY_ISSUED_NON_TRACKED_ITEMS; it keeps the
''' participant, agency, site and product fields of the issued-item mapping but has no serial
''' number, return, delivery, address, telephone or NonWicWomanID fields.
''' </summary>
Public Class BFSupplyIssueListItemMapping
    Inherits Base.MappingBase


    Public Shared Function GetMappings() As FieldMappings
        Dim mappings As New FieldMappings

        With mappings
            .TableName = "V_INVENTORY_ISSUED_NON_TRACKED_ITEMS"

            .Add(New FieldMapping("StateWicId", "StateWicId", False, "String", DataType.Varchar, 8))
            .Add(New FieldMapping("IssueDate", "IssuedDate", False, "Date", DataType.Datetime, 0))
            .Add(New FieldMapping("CustomerID", "CustomerId", False, "Int32", DataType.IntType, 9))
            .Add(New FieldMapping("FirstName", "FirstName", False, "String", DataType.Varchar, 20))
            .Add(New FieldMapping("LastName", "LastName", False, "String", DataType.Varchar, 25))
            .Add(New FieldMapping("MiddleInitial", "MiddleInitial", False, "String", DataType.Varchar, 1))
            .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.Varchar, 3))
            .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.Varchar, 50))
            .Add(New FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DataType.Varchar, 3))
            .Add(New FieldMapping("ServiceSiteName", "ServiceSiteName", False, "String", DataType.Varchar, 50))
            .Add(New FieldMapping("ProductClass", "Class", False, "String", DataType.Varchar, 2))
            .Add(New FieldMapping("ProductSubClass", "SubClass", False, "String", DataType.Varchar, 2))
            .Add(New FieldMapping("ManufacturerName", "ManufacturerName", False, "String", DataType.Varchar, 30))
            .Add(New FieldMapping("Brand", "Brand", False, "String", DataType.Varchar, 30))
            .Add(New FieldMapping("BrandType", "BrandType", False, "String", DataType.Varchar, 30))
            ' The only MustSet field here, as in the issued-item mapping, again reading
            ' ManufacturerBrandTypeId.
            .Add(New FieldMapping("BrandTypeId", "ManufacturerBrandTypeId", False, "Int32", DataType.IntType, 9, FieldMapping.FieldTypeEnum.MustSet))
            .Add(New FieldMapping("ProductSubClassUse", "SubClassUse", False, "String", DataType.Varchar, 1))
            .Add(New FieldMapping("ProductSubClassType", "SubClassType", False, "String", DataType.Varchar, 1))
            ' Quantity is listed last here but earlier in the issued-item mapping; each field is
            ' added by property name.
            .Add(New FieldMapping("Quantity", "Quantity", False, "Int32", DataType.IntType, 5))
        End With

        Return mappings
    End Function
End Class
End Namespace
