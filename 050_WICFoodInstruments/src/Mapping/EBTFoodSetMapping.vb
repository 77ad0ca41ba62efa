' Maps the rows of the V_EBTFoodInstruments view to named, typed fields. GetMappings creates a new
' FieldMappings, sets the view name, adds one FieldMapping per column and returns the result. Each
' call builds a fresh object, so a caller that changes the returned mappings does not affect later
' calls. A row is identified by the pair of food instrument set id and food instrument id. The
' issuance number is carried but is not part of that key.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess.MappingExtentions


Namespace Mapping

    ''' <summary>
    ''' Inherits MappingBase but exposes only the Shared GetMappings, so callers use it without
    ''' creating an instance.
    ''' </summary>
    Public Class EBTFoodSetMapping

        Inherits MappingBase

        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings

            With mappings
                ' Every field added below is treated as a column of this view, so changing this
                ' name affects all of them at once.
                .TableName = "V_EBTFoodInstruments"

                ' EBTISSUANCENBR has IsPrimaryKey False, so rows are told apart by the two key
                ' fields that follow and not by this number; several rows may share one issuance
                ' number.
                .Add(New FieldMapping("EBTISSUANCENBR", "EBTISSUANCENBR", IsPrimaryKey:=False,
                                            DataType:="Int32", ExternalDataType:=DataType.UINTEGER))
                ' First half of the composite key. A row is identified only by this set id
                ' together with FOODINSTRUMENTID below.
                .Add(New FieldMapping("FOODINSTRUMENTSETID", "FOODINSTRUMENTSETID", IsPrimaryKey:=True,
                                            DataType:="Int32", ExternalDataType:=DataType.UINTEGER))
                .Add(New FieldMapping("FOODINSTRUMENTID", "FOODINSTRUMENTID", IsPrimaryKey:=True,
                                            DataType:="Int32", ExternalDataType:=DataType.UINTEGER))
                ' The state WIC id is held as fixed 8-character text, the same length used by the
                ' other mappings that carry it.
                .Add(New FieldMapping("STATEWICID", "STATEWICID", IsPrimaryKey:=False,
                                           DataType:="String", ExternalDataType:=DataType.CHAR, length:=8))
                ' The .NET type is Decimal while the external type is UINTEGER; SumQty near the
                ' end uses the same pairing.
                .Add(New FieldMapping("ITEMQUANTITY", "ITEMQUANTITY", IsPrimaryKey:=False,
                                            DataType:="Decimal", ExternalDataType:=DataType.UINTEGER))
                .Add(New FieldMapping("FOODITEMID", "FOODITEMID", IsPrimaryKey:=False,
                                           DataType:="Int32", ExternalDataType:=DataType.UINTEGER))
                .Add(New FieldMapping("ConversionQty", "ConversionQty", IsPrimaryKey:=False,
                                            DataType:="Int32", ExternalDataType:=DataType.UINTEGER))
                .Add(New FieldMapping("LINKAGETYPE", "LINKAGETYPE", IsPrimaryKey:=False,
                                                DataType:="String", ExternalDataType:=DataType.CHAR, length:=1))
                .Add(New FieldMapping("DELIVERYSYSTEMTYPE", "DELIVERYSYSTEMTYPE", IsPrimaryKey:=False,
                                             DataType:="String", ExternalDataType:=DataType.CHAR, length:=1))
                .Add(New FieldMapping("LINKEDDISTRIBUTIONITEMID", "LINKEDDISTRIBUTIONITEMID", IsPrimaryKey:=False,
                                              DataType:="Int32", ExternalDataType:=DataType.UINTEGER))
                .Add(New FieldMapping("CONVERSIONFACTOR", "CONVERSIONFACTOR", IsPrimaryKey:=False,
                                             DataType:="Int32", ExternalDataType:=DataType.UINTEGER))
                ' BASEFOODCATEGORYID is mapped as one-character text rather than a number, even
                ' though its name ends in ID.
                .Add(New FieldMapping("BASEFOODCATEGORYID", "BASEFOODCATEGORYID", IsPrimaryKey:=False,
                                                      DataType:="String", ExternalDataType:=DataType.CHAR, length:=1))
                .Add(New FieldMapping("DESCRIPTION", "DESCRIPTION", IsPrimaryKey:=False,
                                                     DataType:="String", ExternalDataType:=DataType.CHAR, length:=60))
                .Add(New FieldMapping("CONTAINERFORMULATIONUNITS", "CONTAINERFORMULATIONUNITS", IsPrimaryKey:=False,
                                             DataType:="Int32", ExternalDataType:=DataType.UINTEGER))
                .Add(New FieldMapping("FORMULAYIELD", "FORMULAYIELD", IsPrimaryKey:=False,
                                               DataType:="Int32", ExternalDataType:=DataType.UINTEGER))
                .Add(New FieldMapping("FOODCATEGORYCD", "FOODCATEGORYCD", IsPrimaryKey:=False,
                                                 DataType:="String", ExternalDataType:=DataType.CHAR, length:=2))
                .Add(New FieldMapping("FOODSUBCATEGORYCD", "FOODSUBCATEGORYCD", IsPrimaryKey:=False,
                                                    DataType:="String", ExternalDataType:=DataType.CHAR, length:=3))
                .Add(New FieldMapping("EBTCATSUBCATUNITCONVERSION", "EBTCATSUBCATUNITCONVERSION", IsPrimaryKey:=False,
                                                                  DataType:="Int32", ExternalDataType:=DataType.UINTEGER))
                ' FIRSTUSEDATE, LASTUSEDATE and PrescriptionDate map straight to Date with no
                ' fieldType, so they are plain values and not tagged like the audit dates in
                ' EducationContactMapping.
                .Add(New FieldMapping("FIRSTUSEDATE", "FIRSTUSEDATE", IsPrimaryKey:=False,
                                             DataType:="Date", ExternalDataType:=DataType.DATE))
                .Add(New FieldMapping("LASTUSEDATE", "LASTUSEDATE", IsPrimaryKey:=False,
                                             DataType:="Date", ExternalDataType:=DataType.DATE))
                .Add(New FieldMapping("PrescriptionDate", "PrescriptionDate", IsPrimaryKey:=False,
                    DataType:="Date", ExternalDataType:=DataType.DATE))
                ' The two names differ only in letter case, RxWicStatus and RxWICStatus, so keep
                ' each spelling exactly as written when editing either one.
                .Add(New FieldMapping("RxWicStatus", "RxWICStatus", IsPrimaryKey:=False,
                    DataType:="String", ExternalDataType:=DataType.CHAR, length:=1))
                .Add(New FieldMapping("FOODSUBCATDESCRIPTION", "FOODSUBCATDESCRIPTION", IsPrimaryKey:=False,
                                            DataType:="String", ExternalDataType:=DataType.CHAR, length:=50))
                .Add(New FieldMapping("DISTRIBUTIONITEMID", "DISTRIBUTIONITEMID", IsPrimaryKey:=False,
                                            DataType:="Int32", ExternalDataType:=DataType.UINTEGER))
                .Add(New FieldMapping("SERIALNO", "SERIALNO", IsPrimaryKey:=False,
                                            DataType:="String", ExternalDataType:=DataType.CHAR, length:=20))
                .Add(New FieldMapping("SumQty", "SumQty", IsPrimaryKey:=False,
                                            DataType:="Decimal", ExternalDataType:=DataType.UINTEGER))

                ' VoidedDate is paired with the upper-case VOIDEDDATE. It is the second of two
                ' entries in this file whose names differ, here again only in case.
                .Add(New FieldMapping("VoidedDate", "VOIDEDDATE", IsPrimaryKey:=False,
                                           DataType:="Date", ExternalDataType:=DataType.DATE))
            End With

            ' Nothing is cached, so every call repeats all of the Add calls above.
            Return mappings

        End Function

    End Class

End Namespace
