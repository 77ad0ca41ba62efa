' Builds the field map between the properties of a household ID change record and the columns of
' the GSCHANGEHOUSEHOLDID table. GetMappings pairs two Int32 key columns with five step flags,
' four audit columns and two benefit-option columns, each mapping naming the property, the column,
' a .NET type name, a DataType and a size.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    ''' <summary>
    ''' Tracks a household ID change with one Boolean flag per step, each stored as a one-character
    ''' String.
    ''' </summary>
    Public Class GsChangeHouseholdIdMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        ''' Property names often differ from column names. For example, IsRemoveCardsDone maps to
        ''' REMOVEAUTHREPCARDS and IsReviewNewHHDone maps to REVIEWNEWHOUSEHOLD, so renaming a
        ''' property or a column means editing its pair here.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            With mappings
                .TableName = "GSCHANGEHOUSEHOLDID"

                'primary key fields
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", True, "Int32", DataType.Integer, 0, FieldMapping.FieldTypeEnum.KeyField))
                ' Both key fields are tagged KeyField. A participant can have several rows, one
                ' per HouseholdChangeEbtId.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HouseholdChangeEbtId", "HOUSEHOLDCHANGEEBTID", True, "Int32", DataType.Integer, 0, FieldMapping.FieldTypeEnum.KeyField))

                'other fields
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsDetermineNewHouseholdDone", "DETERMINENEWHOUSEHOLD", False, "Boolean", DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsRemoveBenefitsDone", "REMOVECURRENTBENEFITS", False, "Boolean", DataType.String, 1))

                ' The third constructor argument is True only for the two key fields; every flag,
                ' audit and option mapping passes False.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsRemoveCardsDone", "REMOVEAUTHREPCARDS", False, "Boolean", DataType.String, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsReviewNewHHDone", "REVIEWNEWHOUSEHOLD", False, "Boolean", DataType.String, 1))

                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsAddBenefitsNewHouseholdDone", "ADDBENEFITSNEWHOUSEHOLD", False, "Boolean", DataType.String, 1))

                ' The four audit mappings are tagged by role for create and modify user and date.
                ' The user IDs are capped at 20 characters, while the dates pass size 0, as the
                ' Int32 keys do.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDateAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserAudit))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDateAudit))

                ' ReissueFullBenefits is a Boolean. FoodPackageProration, which follows, is a
                ' one-character String, not a Boolean.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ReissueFullBenefits", "REISSUEFULLBENEFITS", False, "Boolean", DataType.String, 1))

                'Defect#4460-
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FoodPackageProration", "FOODPACKAGEPRORATION", False, "String", DataType.String, 1))
            End With
            ' A new FieldMappings is built on every call and nothing is cached, so each caller
            ' receives its own filled collection.
            Return mappings
        End Function
    End Class
End Namespace
