' Describes seven fields of V_PARTICIPANTSUMMARY_RISKFACTORS for a participant's StateWicId, and
' sorts them through the mappings' OrderBy list. Some column names are kept as public constants
' and used in place of literals in GetMappings. No field passes True as the flag, has a generator
' or carries an audit tag.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS


Namespace Mapping
Public Class PrtRiskFactorListItemMapping
   Inherits MappingBase

   ''' <summary>
   ''' These constants are public, and the StateWicId, CertStartDate and CertEndDate mappings below
   ''' use them. Editing one of them changes the column that property maps to.
   ''' </summary>
   Public Const DbCol_StateWicId As String = "STATEWICID"
   Public Const DbCol_CertBegDte As String = "CERTSTARTDATE"
   Public Const DbCol_CertEndDte As String = "CERTENDDATE"
   Public Const DbCol_AgeCatId As String = "ageCategoryId"
   Public Const DbCol_BFAmt As String = "amtBreastfeeding"
   Public Const DbCol_BFAmt2 As String = "amtBreastfeeding2"

   Public Shared Function GetMappings() As FieldMappings

        ' note that there is an underscore at the end, then mappings get initialized
        Dim mappings As New FieldMappings _
            With {.TableName = "V_PARTICIPANTSUMMARY_RISKFACTORS"}

        Dim orderByClause As New OrderbyClause

        mappings.Add(New FieldMapping("StateWicId", DbCol_StateWicId, False, "String", DataAccess.DataType.String, 8))

        ' RiskFactorId is a six-character String code and WicStatus a one-character code.
        mappings.Add(New FieldMapping("RiskFactorId", "RiskFactorId", False, "String", DataAccess.DataType.String, 6))

        mappings.Add(New FieldMapping("WicStatus", "WicStatus", False, "String", DataAccess.DataType.String, 1))

        ' CertStartDate, CertEffectiveDate and CertEndDate are three separate Date columns, and
        ' the mapping does not relate them to one another.
        mappings.Add(New FieldMapping("CertStartDate", DbCol_CertBegDte, False, "Date", DataAccess.DataType.Date, 0))

        mappings.Add(New FieldMapping("CertEffectiveDate", "CERTEFFECTIVEDATE", False, "Date", DataAccess.DataType.Date, 0))

        mappings.Add(New FieldMapping("CertEndDate", DbCol_CertEndDte, False, "Date", DataAccess.DataType.Date, 0))

        mappings.Add(New FieldMapping("Description", "Description", False, "String", DataAccess.DataType.String, 60))

        ' Sort fields.
        With mappings.OrderBy
            ' The entries are added in sequence, CertEffectiveDate first and then RiskFactorId, so
            ' risk factors with the same effective date are listed together.
            .Add("CertEffectiveDate")
            .Add("RiskFactorId")

            ' Done.
        End With

        Return mappings
    End Function

End Class
End Namespace
