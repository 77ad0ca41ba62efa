''' <summary>
'''     Defines an ASCII file definition for parsing an FRB Banking Edge paid file for state programs.
''' </summary>
Public Class BankingPaidFileDefinition
    Inherits ASCIIFileDefinition

    Private mStateCode As String

    ''' <summary>
    ''' The state code decides the layout: only an exact, case-sensitive "MN" adds the longer footer
    ''' and the header state code.
    ''' </summary>
    Public Sub New(ByVal stateCode As String)
        ' Kept only for the MN check near the end of this constructor.
        mStateCode = stateCode

        ' Set properties for parsing the file
        Me.FilenamePrefix = "PD"

        ' Set properties and mappings for file header record
        Me.HeaderRecordId = "RAA"
        Me.StateCode = stateCode
        ' Positions are 1-based and inclusive, and the length must equal end - start + 1. For
        ' example, 4 to 9 gives 6. Keep all three in step when moving a field.
        Me.HeaderFieldMapping.Add(New ASCIIFieldMapping("RecordId", 1, 3, 3, ASCIIFieldTypeEnum.afChar, "RecordId"))
        Me.HeaderFieldMapping.Add(New ASCIIFieldMapping("FromMachine", 4, 9, 6, ASCIIFieldTypeEnum.afChar, "FromMachineId"))
        Me.HeaderFieldMapping.Add(New ASCIIFieldMapping("ToMachine", 10, 15, 6, ASCIIFieldTypeEnum.afChar, "ToMachineId"))
        Me.HeaderFieldMapping.Add(New ASCIIFieldMapping("FileDate", 16, 23, 8, ASCIIFieldTypeEnum.afDate, "FileDate"))
        Me.HeaderFieldMapping.Add(New ASCIIFieldMapping("FileName", 24, 33, 10, ASCIIFieldTypeEnum.afChar, "FileName"))
        Me.HeaderFieldMapping.Add(New ASCIIFieldMapping("VersionID", 34, 41, 8, ASCIIFieldTypeEnum.afChar, "VersionId"))
        Me.HeaderFieldMapping.Add(New ASCIIFieldMapping("ProgramCode", 42, 42, 1, ASCIIFieldTypeEnum.afChar, "ProgramCode"))

        ' Set properties and mappings for file details record
        Me.DetailsRecordId = "RBA"
        ' Detail mappings start at column 4, so columns 1 to 3 of the detail record are not mapped
        ' here, unlike the header and footer.
        Me.DetailsFieldMapping.Add(New ASCIIFieldMapping("IsPaid", 4, 4, 1, ASCIIFieldTypeEnum.afCharBoolean, "IsPaid"))
        Me.DetailsFieldMapping.Add(New ASCIIFieldMapping("SerialNo ", 5, 12, 8, ASCIIFieldTypeEnum.afChar, "SerialNo"))
        Me.DetailsFieldMapping.Add(New ASCIIFieldMapping("PaidDate", 13, 20, 8, ASCIIFieldTypeEnum.afDate, "PaidDate"))
        Me.DetailsFieldMapping.Add(New ASCIIFieldMapping("PaidAmount", 21, 27, 7, ASCIIFieldTypeEnum.afDecimal, "PaidAmount"))
        Me.DetailsFieldMapping.Add(New ASCIIFieldMapping("ExpirationDate", 28, 35, 8, ASCIIFieldTypeEnum.afDate, "ExpirationDate"))
        Me.DetailsFieldMapping.Add(New ASCIIFieldMapping("IssuedCode", 36, 36, 1, ASCIIFieldTypeEnum.afChar, "IssuedCode"))
        Me.DetailsFieldMapping.Add(New ASCIIFieldMapping("PresentmentAmount", 37, 43, 7, ASCIIFieldTypeEnum.afDecimal, "PresentmentAmount"))
        Me.DetailsFieldMapping.Add(New ASCIIFieldMapping("StampNumber", 44, 49, 6, ASCIIFieldTypeEnum.afChar, "StampNumber"))
        ' The field in row 50 is program code, but Banking Edge generated ASCII file incorrectly has "0".  The 
        ' default program code set in FileImportOperation class is used instead.
        Me.DetailsFieldMapping.Add(New ASCIIFieldMapping("ProgramCode", 50, 50, 1, ASCIIFieldTypeEnum.afChar, "ProgramCode"))

        ' Set properties and mappings for file footer record
        Me.FooterRecordId = "RA9"
        Me.FooterFieldMapping.Add(New ASCIIFieldMapping("RecordId", 1, 3, 3, ASCIIFieldTypeEnum.afChar, "RecordId"))
        Me.FooterFieldMapping.Add(New ASCIIFieldMapping("DetailRecCount", 4, 10, 7, ASCIIFieldTypeEnum.afInt, "DetailRecCount"))
        Me.FooterFieldMapping.Add(New ASCIIFieldMapping("SubtotalRecCount", 11, 15, 5, ASCIIFieldTypeEnum.afInt, "SubtotalRecCount"))
        ' Footer totals are 13 characters wide, and detail amounts are 7.
        Me.FooterFieldMapping.Add(New ASCIIFieldMapping("PresentmentTotal", 16, 28, 13, ASCIIFieldTypeEnum.afDecimal, "PresentmentTotal"))
        Me.FooterFieldMapping.Add(New ASCIIFieldMapping("PaidTotal", 29, 41, 13, ASCIIFieldTypeEnum.afDecimal, "PaidTotal"))
        ' Handle state specific layout for MN
        If (mStateCode = "MN") Then
            ' The MN footer continues straight after PaidTotal (column 41), so a record reaches
            ' column 76. The MN header state code (columns 26 to 27) lies inside FileName (24 to
            ' 33), so both are read from the same characters.
            Me.FooterFieldMapping.Add(New ASCIIFieldMapping("PaidCount", 42, 48, 7, ASCIIFieldTypeEnum.afInt, "PaidCount"))
            Me.FooterFieldMapping.Add(New ASCIIFieldMapping("RejectedTotal", 49, 61, 13, ASCIIFieldTypeEnum.afDecimal, "RejectedTotal"))
            Me.FooterFieldMapping.Add(New ASCIIFieldMapping("RejectedCount", 62, 68, 7, ASCIIFieldTypeEnum.afInt, "RejectedCount"))
            Me.FooterFieldMapping.Add(New ASCIIFieldMapping("PaidDate", 69, 76, 8, ASCIIFieldTypeEnum.afDate, "PaidDate"))
            ' Also add the the state code for the MN file
            Me.HeaderFieldMapping.Add(New ASCIIFieldMapping("StateCode", 26, 27, 2, ASCIIFieldTypeEnum.afChar, "StateCode"))
        End If
    End Sub

End Class
