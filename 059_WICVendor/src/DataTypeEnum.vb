''' <summary>
''' How VendorReportingBase.SQL_Format writes a value into SQL text: as a quoted string with its
''' quotes doubled, or as a quoted date. The values are its giSQL_String and giSQL_Date codes.
''' </summary>
Public Enum DataTypeEnum As Integer
    dtTypeString = VendorReportingBase.giSQL_String
    dtTypeDate = VendorReportingBase.giSQL_Date
End Enum
