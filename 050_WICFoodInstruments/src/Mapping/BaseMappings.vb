' Each class describes how one table or view lines up with a set of properties. Its shared
' GetMappings builds a new FieldMappings, sets the table or view name, and adds one FieldMapping
' per property. Each FieldMapping gives a property name, a column name, a True or False flag, a
' type name and numeric arguments. Some also carry a FieldTypeEnum tag or a value generator in a
' later argument. No state is shared between classes or between calls, so callers can call any
' GetMappings in any order. BatchIssueLetterMapping declares no GetMappings.
Namespace Mapping

#Region "Base Mappings"

''' <summary>
''' Mapping for BatchIssueDetail, which pairs a batch issue with a food instrument set.
''' </summary>
Public Class BatchIssueDetailMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    ''' <summary>
    ''' Every call builds a new FieldMappings. Nothing is cached, so a caller's changes to the
    ''' result stay with that caller.
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        ' A local built on every call rather than a Shared field. A single shared instance would
        ' let one caller's changes leak into every other caller's result.
        Dim output As New DRALENIA.BPDS.DataAccess.FieldMappings

        ' Every leading-dot call below targets output only while inside this With block. A line
        ' moved outside it no longer refers to output and will not compile.
        With output
            ' The detail rows carry the same BatchIssueID name and Int32 type as the BatchIssue
            ' table, with the same True flag.
            .TableName = "BatchIssueDetail"

            ' BatchIssueID and FoodInstrumentSetID are the only True-flagged fields in this table.
            ' BatchIssueMapping puts the same flag on its identity column. Neither field has a
            ' FieldTypeEnum tag or a generator here.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "BatchIssueID", _
                     "BatchIssueID", _
                     True, _
                     "Int32", _
                     7, _
                     0 _
                    ))

            ' Paired with BatchIssueID above, it is the second of the two flagged fields. Property
            ' and column share one spelling, so a rename must change both strings.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "FoodInstrumentSetID", _
                     "FoodInstrumentSetID", _
                     True, _
                     "Int32", _
                     7, _
                     0 _
                    ))

            ' Every Date field in this class passes 6 and then 0. The Int32 fields pass 7 and 0,
            ' so the trailing number is 0 for every non-string field here.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "ReceivedDate", _
                     "ReceivedDate", _
                     False, _
                     "Date", _
                     6, _
                     0 _
                    ))

            ' A plain date with no FieldTypeEnum tag, like ReceivedDate above.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "AddedDttm", _
                     "AddedDttm", _
                     False, _
                     "Date", _
                     6, _
                     0 _
                    ))

            ' These four audit fields carry no FieldTypeEnum tag, unlike the same columns in
            ' DefaultFoodItemMapping and ComplianceBuyFIMapping. Whatever handling those tags
            ' trigger does not apply to this table.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "CreateUserID", _
                     "CreateUserID", _
                     False, _
                     "String", _
                     16, _
                     20 _
                    ))

            ' The property is CreateDate but the column is CreateDttm, and ModifyDate maps to
            ' ModifyDttm the same way. Renaming one side does not rename the other.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "CreateDate", _
                     "CreateDttm", _
                     False, _
                     "Date", _
                     6, _
                     0 _
                    ))

            ' CreateUserID and ModifyUserID are 20 characters in every mapping in this namespace
            ' that has them. A new audit user field should keep that size so values move between
            ' tables unchanged.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "ModifyUserID", _
                     "ModifyUserID", _
                     False, _
                     "String", _
                     16, _
                     20 _
                    ))

            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "ModifyDate", _
                     "ModifyDttm", _
                     False, _
                     "Date", _
                     6, _
                     0 _
                    ))
        End With

        ' The caller gets the only reference to this collection, and nothing in this class keeps a
        ' copy.
        Return output
    End Function
End Class

''' <summary>
''' Mapping for BatchIssueError, which holds error text per batch issue and StateWicID.
''' </summary>
Public Class BatchIssueErrorMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    ''' <summary>
    ''' Has the same shape as the detail mapping: a new collection per call, with no tags or
    ''' generators on any field.
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        ' This collection is fresh on each call, as in every other GetMappings here.
        Dim output As New DRALENIA.BPDS.DataAccess.FieldMappings

        With output
            ' Error rows hang off the same BatchIssueID name as BatchIssue and BatchIssueDetail,
            ' with one row per batch issue and StateWicID pair.
            .TableName = "BatchIssueError"

            ' Together with StateWicID, these are the True-flagged fields of this table.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "BatchIssueID", _
                     "BatchIssueID", _
                     True, _
                     "Int32", _
                     7, _
                     0 _
                    ))

            ' Eight characters, the same size as the StateWicID-like fields of the two
            ' direct-shipment views and the cashed-exceptions view. Each of those mappings spells
            ' the property name with its own capitalisation, and the strings here are kept exactly
            ' as written.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "StateWicID", _
                     "StateWicID", _
                     True, _
                     "String", _
                     16, _
                     8 _
                    ))

            ' Unlike every other string field here, the size argument is -1 rather than a
            ' character count.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "ErrorTxt", _
                     "ErrorTxt", _
                     False, _
                     "String", _
                     16, _
                     -1 _
                    ))

            ' As in BatchIssueDetailMapping, the audit fields in this table pass plain sizes and
            ' no FieldTypeEnum tag.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "CreateUserID", _
                     "CreateUserID", _
                     False, _
                     "String", _
                     16, _
                     20 _
                    ))

            ' The property CreateDate reads the column CreateDttm, the same split between property
            ' and column as in the detail mapping.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "CreateDate", _
                     "CreateDttm", _
                     False, _
                     "Date", _
                     6, _
                     0 _
                    ))

            ' Twenty characters again, matching CreateUserID above.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "ModifyUserID", _
                     "ModifyUserID", _
                     False, _
                     "String", _
                     16, _
                     20 _
                    ))

            ' ModifyDate reads ModifyDttm. It is the last field added for this table.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "ModifyDate", _
                     "ModifyDttm", _
                     False, _
                     "Date", _
                     6, _
                     0 _
                    ))
        End With

        ' Hands back the newly built set; later calls build another one.
        Return output
    End Function
End Class

''' <summary>
''' Unlike every other class here, it sets no table name and declares no GetMappings of its own.
''' Anything it offers comes only from MappingBase.
''' </summary>
Public Class BatchIssueLetterMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

End Class

''' <summary>
''' Mapping for the BatchIssue row, which shares BatchIssueID with the detail and error mappings.
''' </summary>
Public Class BatchIssueMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    ''' <summary>
    ''' Builds the parent batch issue set. It is the only GetMappings in this namespace that uses an
    ''' Identity tag.
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        ' Built per call like the others, so the Identity-tagged field is never shared across
        ' callers.
        Dim output As New DRALENIA.BPDS.DataAccess.FieldMappings

        With output
            ' BatchIssueDetail and BatchIssueError both carry a BatchIssueID field of the same
            ' type that lines up with this table's identity column.
            .TableName = "BatchIssue"

            ' The only Identity field in these mappings. It omits the size argument and passes
            ' FieldTypeEnum.Identity instead, unlike the plain BatchIssueID fields in the detail
            ' and error mappings.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "BatchIssueID", _
                     "BatchIssueID", _
                     True, _
                     "Int32", _
                     7, , _
                     DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Identity _
                    ))

            ' IssueDate passes the same 6 and 0 pair as the other untagged Date fields.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "IssueDate", _
                     "IssueDate", _
                     False, _
                     "Date", _
                     6, _
                     0 _
                    ))

            ' IssuedBy holds 50 characters, while CreateUserID holds 20. A value copied from
            ' IssuedBy into CreateUserID could be up to 50 characters against that field's 20.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "IssuedBy", _
                     "IssuedBy", _
                     False, _
                     "String", _
                     16, _
                     50 _
                    ))

            ' NumberOfChecks is a plain Int32 count with the 0 trailing argument that untagged
            ' Int32 fields use here.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "NumberOfChecks", _
                     "NumberOfChecks", _
                     False, _
                     "Int32", _
                     7, _
                     0 _
                    ))

            ' AgencyId and ServiceSiteId are three characters, matching AgencyId and ClinicId in
            ' CashedExceptionsListItemMapping.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "AgencyId", _
                     "AgencyId", _
                     False, _
                     "String", _
                     16, _
                     3 _
                    ))

            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "ServiceSiteId", _
                     "ServiceSiteId", _
                     False, _
                     "String", _
                     16, _
                     3 _
                    ))

            ' VoidedDate, VoidedUser and VoidedReason form one group. The cashed-exceptions view
            ' uses the different names VoidDate and VoidCode for its void fields.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "VoidedDate", _
                     "VoidedDate", _
                     False, _
                     "Date", _
                     6, _
                     0 _
                    ))

            ' Fifty characters, the same size as IssuedBy above.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "VoidedUser", _
                     "VoidedUser", _
                     False, _
                     "String", _
                     16, _
                     50 _
                    ))

            ' VoidedReason is one character here, while the field of the same name in
            ' CashedExceptionsListItemMapping is 141. A longer value from that view would not fit
            ' this column.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "VoidedReason", _
                     "VoidedReason", _
                     False, _
                     "String", _
                     16, _
                     1 _
                    ))

            ' The audit fields here are untagged and sized as in the detail and error mappings.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "CreateUserID", _
                     "CreateUserID", _
                     False, _
                     "String", _
                     16, _
                     20 _
                    ))

            ' CreateDate reads CreateDttm here as well.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "CreateDate", _
                     "CreateDttm", _
                     False, _
                     "Date", _
                     6, _
                     0 _
                    ))

            ' ModifyUserID has the same 20-character size as CreateUserID.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "ModifyUserID", _
                     "ModifyUserID", _
                     False, _
                     "String", _
                     16, _
                     20 _
                    ))

            ' ModifyDate reads ModifyDttm and is the final field of BatchIssue.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "ModifyDate", _
                     "ModifyDttm", _
                     False, _
                     "Date", _
                     6, _
                     0 _
                    ))
        End With

        ' Returns the set, which holds the Identity-tagged BatchIssueID first.
        Return output
    End Function
End Class

''' <summary>
''' Mapping for DEFAULTFOODITEM. Its four True-flagged fields are status, age category, base food
''' category and food item.
''' </summary>
Public Class DefaultFoodItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    ''' <summary>
    ''' Builds the default food item set. Its audit fields use the tagged form, unlike the batch
    ''' issue mappings.
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        ' A new collection per call keeps each caller's set apart.
        Dim output As New DRALENIA.BPDS.DataAccess.FieldMappings

        With output
            ' Table and column names are upper case while property names are mixed case, so every
            ' field here maps names that differ at least in case.
            .TableName = "DEFAULTFOODITEM"

            ' The property adds "Code" to the column name WICSTATUS. It is a one-character string
            ' and the first of the four flagged fields.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "WicStatusCode", _
                    "WICSTATUS", _
                    True, _
                    "String", _
                    16, _
                    1 _
                ))

            ' AgeCategoryId is a one-character string code, not a number, despite the Id suffix.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "AgeCategoryId", _
                    "AGECATEGORYID", _
                    True, _
                    "String", _
                    16, _
                    1 _
                ))

            ' BaseFoodCategoryId is another one-character code. BaseFoodCombinationMaximumMapping
            ' repeats these first three fields with the same names and sizes.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "BaseFoodCategoryId", _
                    "BASEFOODCATEGORYID", _
                    True, _
                    "String", _
                    16, _
                    1 _
                ))

            ' The size argument is omitted here, while the string fields above pass 1 and the
            ' Int32 fields of other mappings pass 0.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "FoodItemId", _
                    "FOODITEMID", _
                    True, _
                    "Int32", _
                    7 _
                ))

            ' EffectiveDate and ExpirationDate are untagged plain dates that pass 6 and 0.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "EffectiveDate", _
                    "EFFECTIVEDATE", _
                    False, _
                    "Date", _
                    6, _
                    0 _
                ))

            ' ExpirationDate has the same shape as EffectiveDate, with no tag.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "ExpirationDate", _
                    "EXPIRATIONDATE", _
                    False, _
                    "Date", _
                    6, _
                    0 _
                ))

            ' From here on, the audit fields carry FieldTypeEnum tags. The string fields give 16,
            ' 20 on one line, and the date fields skip the size argument.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "CreateUserId", _
                    "CREATEUSERID", _
                    False, _
                    "String", _
                    16, 20, _
                    DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser _
                ))

            ' The empty slot between the commas skips the size argument, so the tag lands in its
            ' own position. Dropping that comma would shift the tag into the size slot.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "CreateDate", _
                    "CREATEDTTM", _
                    False, _
                    "Date", _
                    6, _
                    , _
                    DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate _
                ))

            ' ModifyUserId takes the UpdateUser tag, so the tag name says Update where the
            ' property and column say Modify.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "ModifyUserId", _
                    "MODIFYUSERID", _
                    False, _
                    "String", _
                    16, 20, _
                    DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdateUser _
                ))

            ' ModifyDate reads MODIFYDTTM and takes the UpdateDate tag, the partner of UpdateUser
            ' above.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "ModifyDate", _
                    "MODIFYDTTM", _
                    False, _
                    "Date", _
                    6, _
                    , _
                    DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdateDate _
                ))

        End With

        ' Returns the set with the four flagged fields first and the four tagged audit fields
        ' last.
        Return output
    End Function
End Class


''' <summary>
''' Mapping for BASEFOODCOMBINATIONMAXIMUM. Five fields are True-flagged here, including a second
''' base food category and AmountBreastfeeding.
''' </summary>
Public Class BaseFoodCombinationMaximumMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    ''' <summary>
    ''' Builds the combination maximum set: flagged category codes, a description, three Decimal
    ''' unit fields, one unit of measure and tagged audit fields.
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        ' Built new on every call, as elsewhere in this namespace.
        Dim output As New DRALENIA.BPDS.DataAccess.FieldMappings

        With output
            ' The table name is upper case, matching the upper-case column names below.
            .TableName = "BASEFOODCOMBINATIONMAXIMUM"
            ' WicStatusCode reads WICSTATUS as a flagged one-character string, exactly as in
            ' DefaultFoodItemMapping.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "WicStatusCode", _
                    "WICSTATUS", _
                    True, _
                    "String", _
                    16, _
                    1 _
                ))

            ' AgeCategoryId is the same one-character flagged code as in the default food item
            ' table.
            .Add( _
               New DRALENIA.BPDS.DataAccess.FieldMapping( _
                   "AgeCategoryId", _
                   "AGECATEGORYID", _
                   True, _
                   "String", _
                   16, _
                   1 _
               ))
            ' BaseFoodCategoryId is the first of the two base food category fields. Both are
            ' flagged.
            .Add( _
               New DRALENIA.BPDS.DataAccess.FieldMapping( _
                   "BaseFoodCategoryId", _
                   "BASEFOODCATEGORYID", _
                   True, _
                   "String", _
                   16, _
                   1 _
               ))
            ' The property BaseFoodCategoryIdTwo maps to the column BASEFOODCATEGORYID2.
            .Add( _
               New DRALENIA.BPDS.DataAccess.FieldMapping( _
                   "BaseFoodCategoryIdTwo", _
                   "BASEFOODCATEGORYID2", _
                   True, _
                   "String", _
                   16, _
                   1 _
               ))
            ' Despite its name, this is a one-character string, and it is True-flagged like the
            ' category codes above.
            .Add( _
              New DRALENIA.BPDS.DataAccess.FieldMapping( _
                  "AmountBreastfeeding", _
                  "AMOUNTBREASTFEEDING", _
                  True, _
                  "String", _
                  16, _
                  1 _
              ))

            ' Sixty characters, the same size as the Description of v_DirectShippedItems and
            ' ItemDescription in the shipment notification view.
            .Add( _
               New DRALENIA.BPDS.DataAccess.FieldMapping( _
                   "Description", _
                   "DESCRIPTION", _
                   False, _
                   "String", _
                   16, _
                   60 _
               ))

            ' The three unit fields are Decimal and pass the Translation tag where other fields
            ' give a size.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "InitialCombinedUnits", _
                     "INITIALCOMBINEDUNITS", _
                     False, _
                     "Decimal", _
                     7, _
                     , _
                     DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Translation _
                    ))


            ' MaximumCombinedUnits has the same Decimal type, 7 and Translation tag as
            ' InitialCombinedUnits.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "MaximumCombinedUnits", _
                     "MAXIMUMCOMBINEDUNITS", _
                     False, _
                     "Decimal", _
                     7, _
                     , _
                     DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Translation _
                    ))

            ' The enhanced maximum follows the same form. A fourth unit field would need the same
            ' empty size slot before its tag.
            .Add(
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                     "MaximumCombinedUnitsEnhanced", _
                     "MAXIMUMCOMBINEDUNITSENHANCED", _
                     False, _
                     "Decimal", _
                     7, _
                     , _
                     DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Translation _
                    ))

            ' There is one value per row, so InitialCombinedUnits, MaximumCombinedUnits and
            ' MaximumCombinedUnitsEnhanced share it.
            .Add( _
               New DRALENIA.BPDS.DataAccess.FieldMapping( _
                   "UnitOfMeasure", _
                   "UNITOFMEASURE", _
                   False, _
                   "String", _
                   16, _
                   3 _
               ))

            ' The audit user fields are tagged CreateUser and UpdateUser, exactly as in
            ' DefaultFoodItemMapping.
            .Add( _
               New DRALENIA.BPDS.DataAccess.FieldMapping( _
                   "CreateUserId", _
                   "CREATEUSERID", _
                   False, _
                   "String", _
                   16, 20, _
                    DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser _
               ))

            ' CreateDate reads CREATEDTTM. It skips the size with an empty slot so the CreateDate
            ' tag keeps its position.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "CreateDate", _
                    "CREATEDTTM", _
                    False, _
                    "Date", _
                    6, _
                    , _
                    DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate _
                ))

            ' ModifyUserId is tagged UpdateUser with the same 20-character size.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "ModifyUserId", _
                    "MODIFYUSERID", _
                    False, _
                    "String", _
                    16, 20, _
                    DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdateUser _
                ))

            ' ModifyDate is tagged UpdateDate and is the last field of this table.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "ModifyDate", _
                    "MODIFYDTTM", _
                    False, _
                    "Date", _
                    6, _
                    , _
                    DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdateDate _
                ))
        End With
        ' Returns the set of fourteen fields.
        Return output
    End Function

End Class

''' <summary>
''' Mapping for the view v_DirectShippedItems. No field here is True-flagged.
''' </summary>
Public Class DirectShippedItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    ''' <summary>
    ''' Builds a read set for a view. No field is flagged and none has a tag.
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        ' A fresh collection on each call.
        Dim output As New DRALENIA.BPDS.DataAccess.FieldMappings
        With output
            ' The lower-case v_ prefix differs from the upper-case V_ prefix of the two views
            ' below. The string is used as written.
            .TableName = "v_DirectShippedItems"
            ' FoodInstrumentID is an Int32 that is not flagged here. ComplianceBuyFIMapping has an
            ' Int32 FoodInstrumentId field.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "FoodInstrumentID", _
                    "FOODINSTRUMENTID", _
                    False, _
                    "Int32", _
                    7, _
                    0))
            ' StateWICID has eight characters; this mapping capitalises the property name its own
            ' way.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "StateWICID", _
                    "STATEWICID", _
                    False, _
                    "String", _
                    16, _
                    8))
            ' HouseholdID is eight characters, the same size as StateWICID.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "HouseholdID", _
                    "HOUSEHOLDID", _
                    False, _
                    "String", _
                    16, _
                    8))
            ' LastName holds 25 characters, FirstName 20 and MiddleInitial 1. ParticipantLastName,
            ' ParticipantFirstName and ParticipantMiddleName in the notification view use the same
            ' sizes.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "LastName", _
                    "LASTNAME", _
                    False, _
                    "String", _
                    16, _
                    25))
            ' FirstName is 20 characters.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "FirstName", _
                    "FIRSTNAME", _
                    False, _
                    "String", _
                    16, _
                    20))
            ' MiddleInitial holds one character only.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "MiddleInitial", _
                    "MIDDLEINITIAL", _
                    False, _
                    "String", _
                    16, _
                    1))
            ' The property BenefitNumber reads the column SERIALNO.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "BenefitNumber", _
                    "SERIALNO", _
                    False, _
                    "String", _
                    16, _
                    8))
            ' The property FDTU reads the column FirstUseDate.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "FDTU", _
                    "FirstUseDate", _
                    False, _
                    "Date", _
                    6, _
                    0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "PaidAmount", _
                    "PAIDAMT", _
                    False, _
                    "String", _
                    7, _
                    0))
            ' PaidDate has the same 6 and 0 form as the other dates in this view.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "PaidDate", _
                    "PAIDDATE", _
                    False, _
                    "Date", _
                    6, _
                    0))
            ' IssuedDate passes 0 here, while the notification view's IssuedDate omits the size.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "IssuedDate", _
                    "ISSUEDDATE", _
                    False, _
                    "Date", _
                    6, _
                    0))
            ' Quantity reads ITEMQUANTITY as Int32. The ItemQuantity field in
            ' DirectShipmentNotificationItemMapping is a 50-character string, so values do not
            ' carry over between the two without conversion.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "Quantity", _
                    "ITEMQUANTITY", _
                    False, _
                    "Int32", _
                    7, _
                    0))
            ' Description is 60 characters and the last field of the view.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "Description", _
                    "DESCRIPTION", _
                    False, _
                    "String", _
                    16, _
                    60))
        End With
        ' Returns the view set of thirteen fields.
        Return output
    End Function
End Class

#End Region

#Region "Base Composite Mappings"
''' <summary>
''' Mapping for the view V_STOLEN_LOST_VOIDED_CASHED_EXCEPTIONS. No field here is True-flagged.
''' </summary>
Public Class CashedExceptionsListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    ''' <summary>
    ''' Builds the set for the stolen, lost, voided and cashed exceptions view. It is read-only in
    ''' shape, with no flags and no audit fields.
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        ' New on every call.
        Dim output As New DRALENIA.BPDS.DataAccess.FieldMappings

        With output
            ' An upper-case view name, with mixed-case column names below.
            .TableName = "V_STOLEN_LOST_VOIDED_CASHED_EXCEPTIONS"

            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "AgencyId", _
                    "AgencyId", _
                    False, _
                    "String", _
                    16, _
                    3 _
                ))

            ' AgencyName holds 50 characters, next to the three-character AgencyId.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "AgencyName", _
                    "AgencyName", _
                    False, _
                    "String", _
                    16, _
                    50 _
                ))

            ' The property ClinicId reads the column ServiceSiteId.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "ClinicId", _
                    "ServiceSiteId", _
                    False, _
                    "String", _
                    16, _
                    3 _
                ))

            ' SerialNumber reads SerialNo at 8 characters, while ComplianceBuyFIMapping gives its
            ' SerialNo 20.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "SerialNumber", _
                    "SerialNo", _
                    False, _
                    "String", _
                    16, _
                    8 _
                ))

            ' VoidCode holds one character, unlike the 141-character VoidedReason at the end of
            ' this mapping.
            .Add( _
                 New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "VoidCode", _
                    "VoidCode", _
                    False, _
                    "String", _
                    16, _
                    1 _
                ))

            ' StateWicId is eight characters, with capitalisation that differs from the other
            ' mappings' StateWicID.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "StateWicId", _
                    "StateWicId", _
                    False, _
                    "String", _
                    16, _
                    8 _
                ))

            ' FoodInstrumentType holds five characters. No other mapping here has this field.
            .Add( _
               New DRALENIA.BPDS.DataAccess.FieldMapping( _
                  "FoodInstrumentType", _
                  "FoodInstrumentType", _
                  False, _
                  "String", _
                  16, _
                  5 _
               ))

            ' An Int32 field that passes the Translation tag in place of a size.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "PaidAmount", _
                    "PaidAmt", _
                    False, _
                    "Int32", _
                    7, _
                    , _
                    DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Translation _
                ))

            ' PaidDate has the same name and 6, 0 form as in v_DirectShippedItems.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "PaidDate", _
                    "PaidDate", _
                    False, _
                    "Date", _
                    6, _
                    0 _
                ))

            ' The column is VoidDate here. BatchIssue calls its column VoidedDate.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "VoidDate", _
                    "VoidDate", _
                    False, _
                    "Date", _
                    6, _
                    0 _
                ))

            
             ' The property StolenDate reads the column ReportedStolenDate.
             .Add( _
               New DRALENIA.BPDS.DataAccess.FieldMapping( _
                   "StolenDate", _
                   "ReportedStolenDate", _
                   False, _
                   "Date", _
                   6, _
                   0 _
               ))

            ' StaffId and StaffID differ only in the case of the final letter.
            .Add( _
               New DRALENIA.BPDS.DataAccess.FieldMapping( _
                   "StaffId", _
                   "StaffID", _
                   False, _
                   "String", _
                   16, _
                   10 _
               ))

            ' ProgramCode is one character, the same size as PROGRAMCODE in
            ' ComplianceBuyFIMapping.
            .Add( _
               New DRALENIA.BPDS.DataAccess.FieldMapping( _
                   "ProgramCode", _
                   "ProgramCode", _
                   False, _
                   "String", _
                   16, _
                   1 _
               ))

            ' VoidedReason is the longest sized string in this mapping and its last field.
            .Add( _
               New DRALENIA.BPDS.DataAccess.FieldMapping( _
                   "VoidedReason", _
                   "VoidedReason", _
                   False, _
                   "String", _
                   16, _
                   141 _
               ))

        End With

        ' Returns the view set of fifteen fields.
        Return output
    End Function
End Class

''' <summary>
''' Mapping for the view V_DIRECTSHIPMENT_ORDER_NOTIFICATIONS. Each row holds participant details, a
''' ship-to address and one item, and no field is True-flagged.
''' </summary>
Public Class DirectShipmentNotificationItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    ''' <summary>
    ''' Builds the set for the shipment notification view. Every field is a string except
    ''' IssuedDate.
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        ' A separate collection per call.
        Dim output As New DRALENIA.BPDS.DataAccess.FieldMappings
        With output
            ' The view name is upper case, while its column names are mixed case.
            .TableName = "V_DIRECTSHIPMENT_ORDER_NOTIFICATIONS"

            ' StateWicID has the eight characters used for this field throughout.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                                               "StateWicID", _
                                               "StateWicID", _
                                               False, _
                                               "String", _
                                               16, _
                                               8))

            ' The size argument is omitted here, unlike the Date fields of
            ' DirectShippedItemMapping, which pass 0.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                                               "IssuedDate", _
                                               "IssuedDate", _
                                               False, _
                                               "Date", _
                                               6))

            ' One character here, but 8 for the field of the same name in ComplianceBuyFIMapping.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                                               "DeliverySystemType", _
                                               "DeliverySystemType", _
                                               False, _
                                               "String", _
                                               16, _
                                               1))

            ' The three participant name fields use the same sizes as FirstName, MiddleInitial and
            ' LastName in v_DirectShippedItems.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                                               "ParticipantFirstName", _
                                               "ParticipantFirstName", _
                                               False, _
                                               "String", _
                                               16, _
                                               20))

            ' Only one character, although the property is named MiddleName.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                                               "ParticipantMiddleName", _
                                               "ParticipantMiddleName", _
                                               False, _
                                               "String", _
                                               16, _
                                               1))

            ' ParticipantLastName holds 25 characters.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                                               "ParticipantLastName", _
                                               "ParticipantLastName", _
                                               False, _
                                               "String", _
                                               16, _
                                               25))

            ' ParticipantPhone is ten characters, the same size as ShipToZIPCode.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                                               "ParticipantPhone", _
                                               "ParticipantPhone", _
                                               False, _
                                               "String", _
                                               16, _
                                               10))

            ' ShipToAddress and ShipToAddress2 are both 50 characters.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                                               "ShipToAddress", _
                                               "ShipToAddress", _
                                               False, _
                                               "String", _
                                               16, _
                                               50))

            ' The second address line has the same size as the first.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                                               "ShipToAddress2", _
                                               "ShipToAddress2", _
                                               False, _
                                               "String", _
                                               16, _
                                               50))

            ' ShipToCity holds 30 characters.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                                               "ShipToCity", _
                                               "ShipToCity", _
                                               False, _
                                               "String", _
                                               16, _
                                               30))

            ' ShipToStateCD holds two characters.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                                               "ShipToStateCD", _
                                               "ShipToStateCD", _
                                               False, _
                                               "String", _
                                               16, _
                                               2))

            ' ShipToZIPCode holds ten characters, as a string rather than a number.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                                               "ShipToZIPCode", _
                                               "ShipToZIPCode", _
                                               False, _
                                               "String", _
                                               16, _
                                               10))

            ' Eight characters, the same as SerialNumber in the cashed-exceptions view and
            ' SERIALNO read as BenefitNumber in v_DirectShippedItems.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                                               "SerialNumber", _
                                               "SerialNumber", _
                                               False, _
                                               "String", _
                                               16, _
                                               8))

            ' ItemID is an eleven-character string, not an integer.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                                               "ItemID", _
                                               "ItemID", _
                                               False, _
                                               "String", _
                                               16, _
                                               11))

            ' ItemDescription holds 60 characters, matching the Description fields of the other
            ' views.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                                               "ItemDescription", _
                                               "ItemDescription", _
                                               False, _
                                               "String", _
                                               16, _
                                               60))

            ' Held as a 50-character string, not a number.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping( _
                                               "ItemQuantity", _
                                               "ItemQuantity", _
                                               False, _
                                               "String", _
                                               16, _
                                               50))

        End With

        ' Returns the set of seventeen fields.
        Return output
    End Function
End Class

''' <summary>
''' Mapping for COMPLIANCEBUYFI. Its key comes from a stored procedure call instead of an identity
''' column as in BatchIssueMapping.
''' </summary>
Public Class ComplianceBuyFIMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    ''' <summary>
    ''' Returns a new FieldMappings on each call, with the generator attached to the key field.
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        ' The generator is built before the With output block because the ComplianceBuyFIId field
        ' takes it as a constructor argument.
        Dim output As New DRALENIA.BPDS.DataAccess.FieldMappings
        ' A new generator is built on each GetMappings call, so every returned mapping set has its
        ' own generator and its own parameter list.
        Dim compBuyFIIdValueGenerator As New DRALENIA.BPDS.ValueGenerator

        ' Every generator setting is made inside this block, before the generator is handed to the
        ' field below.
        With compBuyFIIdValueGenerator
            ' Selects the stored-procedure method, so the value comes from calling the routine
            ' named next.
            .By = DRALENIA.BPDS.ValueGenerator.Method.StoredProcedure
            ' The procedure name. Its three named parameters are added in order below.
            .Function = "GetNextValue"
            ' Keycode is the only argument that names this table. Any other mapping passing the
            ' same text to GetNextValue would make the same request.
            .Parameters.Add("Keycode", "ComplianceBuyFI")
            ' Identity.Name is read when GetMappings runs, not when a row is inserted. The name
            ' sent is that of the principal on the calling thread at the moment the mappings are
            ' built. A FieldMappings instance that is kept and reused keeps sending that first
            ' name.
            .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
            ' Passed empty. Its name is the same text as OutputPropertyName below, so keep the two
            ' in step when renaming either.
            .Parameters.Add("COMPLIANCEBUYFIID", "")
            ' Runs only in insert mode, so no new id is requested on update.
            .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
            ' This is the column spelling, not the property name ComplianceBuyFIId.
            .OutputPropertyName = "COMPLIANCEBUYFIID"
        End With

        ' The field list is built only after the generator is fully set up.
        With output
            ' The table name is upper case, as are most column names here.
            .TableName = "COMPLIANCEBUYFI"

            ' The only True-flagged field here. It takes the generator above in place of a
            ' FieldTypeEnum tag.
            .Add( _
               New DRALENIA.BPDS.DataAccess.FieldMapping( _
                   "ComplianceBuyFIId", _
                   "COMPLIANCEBUYFIID", _
                   True, _
                   "Int32", _
                   7, , _
                   compBuyFIIdValueGenerator _
               ))


            ' ComplianceBuyId is a plain Int32 with no generator, unlike ComplianceBuyFIId above.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "ComplianceBuyId", _
                    "COMPLIANCEBUYID", _
                    False, _
                    "Int32", _
                    7, _
                    0 _
                ))

            ' FoodInstrumentId keeps mixed case in its column name, unlike most columns in this
            ' table.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "FoodInstrumentId", _
                    "FoodInstrumentId", _
                    False, _
                    "Int32", _
                    7, _
                    0 _
                ))

            ' VendorId is a six-character string.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "VendorId", _
                    "VENDORID", _
                    False, _
                    "String", _
                    16, _
                    6 _
                ))

            ' ProgramCode is one character.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "ProgramCode", _
                    "PROGRAMCODE", _
                    False, _
                    "String", _
                    16, _
                     1 _
                ))

            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "DeliverySystemType", _
                    "DeliverySystemType", _
                    False, _
                    "String", _
                    16, _
                     8 _
                ))

            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "SerialNo", _
                    "SerialNo", _
                    False, _
                    "String", _
                    16, _
                     20 _
                ))

            ' The property UpdateRecordCode reads the column UPDATERECORD.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "UpdateRecordCode", _
                    "UPDATERECORD", _
                    False, _
                    "String", _
                    16, _
                    1 _
                ))

            ' The audit fields are tagged as in DefaultFoodItemMapping, with the user fields
            ' giving 16, 20 on one line.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "CreateUserId", _
                    "CREATEUSERID", _
                    False, _
                    "String", _
                    16, 20, _
                    DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser _
                ))

            ' The empty slot skips the size so the CreateDate tag keeps its place.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "CreateDate", _
                    "CREATEDTTM", _
                    False, _
                    "Date", _
                    6, , _
                    DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate _
                ))

            ' ModifyUserId is tagged UpdateUser.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "ModifyUserId", _
                    "MODIFYUSERID", _
                    False, _
                    "String", _
                    16, 20, _
                    DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdateUser _
                ))

            ' ModifyDate is tagged UpdateDate and skips the size the same way.
            .Add( _
                New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "ModifyDate", _
                    "MODIFYDTTM", _
                    False, _
                    "Date", _
                    6, , _
                    DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UpdateDate _
                ))

            ' The only field listed after the audit fields. It is a one-character string with no
            ' FieldTypeEnum tag.
            .Add( _
               New DRALENIA.BPDS.DataAccess.FieldMapping( _
                    "EducationalBuy", _
                    "EducationalBuy", _
                    False, _
                    "String", _
                    16, 1 _
                ))

        End With
        ' Returns the set. Its generator was built in this same call, so it is not shared with any
        ' earlier result.
        Return output
    End Function
End Class


#End Region

End Namespace
