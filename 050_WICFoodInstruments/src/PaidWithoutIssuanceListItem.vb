' Holds one row of a paid-without-issuance list: a serial number, a paid date and a paid amount,
' exposed as plain read/write properties. InitObject ties the object to the field map from
' PaidWithoutIssuanceListItemMapping and resets the three values, and Verify records nothing.
Imports WIC.FoodInstruments.Mapping

Public Class PaidWithoutIssuanceListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Instance Variables "
    Private mSerialNo As String
    Private mPaidDate As DateTime
    ''' <summary>
    ''' Held as Decimal, so the cents of a paid amount are kept.
    ''' </summary>
    Private mPaidAmount As Decimal
#End Region

#Region " Public Instance Properties "
    Public Property SerialNo() As String
        Get
            Return mSerialNo
        End Get
        Set(ByVal Value As String)
            mSerialNo = Value
        End Set
    End Property
    Public Property PaidDate() As DateTime
        Get
            Return mPaidDate
        End Get
        Set(ByVal Value As DateTime)
            mPaidDate = Value
        End Set
    End Property
    Public Property PaidAmount() As Decimal
        Get
            Return mPaidAmount
        End Get
        Set(ByVal Value As Decimal)
            mPaidAmount = Value
        End Set
    End Property
#End Region

#Region " Public Instance Constructors "
    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region " Overridden Instance Methods "
    ''' <summary>
    ''' The mappings are assigned before FieldValues.Load so that the values load against this
    ''' class's map. The fields are then reset to an empty string, DateTime.MinValue and zero.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = PaidWithoutIssuanceListItemMapping.GetMappings
        FieldValues.Load(FieldMappings)
        mSerialNo = ""
        mPaidDate = DateTime.MinValue
        mPaidAmount = 0
    End Sub

    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
