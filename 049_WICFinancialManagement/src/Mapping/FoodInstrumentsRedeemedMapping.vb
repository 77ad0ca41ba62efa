Option Strict On
Option Explicit On

Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    ''' <summary>
    ''' This a class  FoodInstrumentsRedeemedMapping which defines field mappings for the V_FI_REDEEMED 
    ''' table. WhenEver A New Table is created a new class needs to be created this class should define
    ''' the table level mapping and also the field level mapping. This class inherits from the MappingBase class.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Class FoodInstrumentsRedeemedMapping
        Inherits MappingBase

        ''' <summary>
        ''' The GetMappings returns a collection of field level mappings to the calling class.
        ''' </summary>
        ''' <returns>Return the fieldsmappings.</returns>
        ''' <remarks>This function is define as a Shared as we do not want the class to be initialized, when 
        ''' a method is defined as a shared this is the implementation of the singleton pattern. 
        ''' </remarks>
        Public Shared Function GetMappings() As FieldMappings

            ' A new set is built on each call.
            Dim mappings As FieldMappings = New FieldMappings()

            ' No field here is marked as a key, and there are no audit columns. ParticipationDate
            ' is a six-character string rather than a Date, while PaidDate is a DateTime. The
            ' column name SerialNo is written in mixed case, unlike the upper-case names of the
            ' other columns. The four property names are the same as the field names in
            ' FoodInstrumentsRedeemedMappings, the report mapping for FoodInstrumentsRedeemed.
            With mappings
                ' The tablename property is set to the name of the table this class is mapping
                ' as FoodInstrumentsRedeemedMapping class is defining the field level mapping for the table
                ' V_FI_REDEEMED we are setting the TableName to V_FI_REDEEMED
                .TableName = "V_FI_REDEEMED"

                ' ParticipationDate is the property of BusinessObject FoodInstrumentsRedeemed
                ' this property is mapped to the Column(Field) PARTICIPATIONDATE of the Table V_FI_REDEEMED
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property from  the calling class.
                ' Please refer to WIC.Entity.FoodInstrumentsRedeemed   BusinessObject. 
                .Add(New FieldMapping("ParticipationDate", "PARTICIPATIONDATE", False, "String", DataType.Varchar, 6))

                ' SerialNo is the property of BusinessObject FoodInstrumentsRedeemed
                ' this property is mapped to the Column(Field) SerialNo of the Table V_FI_REDEEMED
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property from  the calling class.
                ' Please refer to WIC.Entity.FoodInstrumentsRedeemed   BusinessObject. 
                .Add(New FieldMapping("SerialNo", "SerialNo", False, "String", DataType.Varchar, 8))

                ' PaidDate is the property of BusinessObject FoodInstrumentsRedeemed
                ' this property is mapped to the Column(Field) PAIDDATE of the Table V_FI_REDEEMED
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property from  the calling class.
                ' Please refer to WIC.Entity.FoodInstrumentsRedeemed   BusinessObject. 
                .Add(New FieldMapping("PaidDate", "PAIDDATE", False, "Date", DataType.DateTime, 0))

                ' PaidAmt is the property of BusinessObject FoodInstrumentsRedeemed
                ' this property is mapped to the Column(Field) PAIDAMT of the Table V_FI_REDEEMED
                ' This is a not a Key Field hence we are setting the IsKey property of the Field mapping 
                ' to False. As it is nOt a Key we will also not be supplying values for this property from  the calling class.
                ' Please refer to WIC.Entity.FoodInstrumentsRedeemed   BusinessObject. 
                .Add(New FieldMapping("PaidAmt", "PAIDAMT", False, "Decimal", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))

            End With

            ' This returns the four mappings for V_FI_REDEEMED.
            Return mappings

        End Function

    End Class

End Namespace
