' Holds one redeemed food instrument as a framework business object: its participation date as
' text, serial number, paid date and paid amount. Construction attaches the field mappings, loads
' FieldValues from them, then resets every field.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Data
Imports DRALENIA.BPDS.Base
Imports WIC.Common
Imports WIC.FinancialManagement.Mapping
Public Class FoodInstrumentsRedeemed
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Variable Declaration"
    Private mParticipationDate As String
    Private mSerialNo As String
    Private mPaidDate As Date
    Private mPaidAmt As Decimal
#End Region

#Region "Properties"

    Public Property ParticipationDate() As String
        Get
            Return mParticipationDate
        End Get
        Set(ByVal Value As String)
            mParticipationDate = Value
        End Set
    End Property

    Public Property SerialNo() As String
        Get
            Return mSerialNo
        End Get
        Set(ByVal Value As String)
            mSerialNo = Value
        End Set
    End Property

    Public Property PaidDate() As Date
        Get
            Return mPaidDate
        End Get
        Set(ByVal Value As Date)
            mPaidDate = Value
        End Set
    End Property

    Public Property PaidAmt() As Decimal
        Get
            Return mPaidAmt
        End Get
        Set(ByVal Value As Decimal)
            mPaidAmt = Value
        End Set
    End Property

#End Region

#Region "Methods"

    Public Sub New()
        MyBase.New()
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        Me.FieldMappings = FoodInstrumentsRedeemedMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)

        mParticipationDate = String.Empty
        mSerialNo = String.Empty
        mPaidDate = Nothing
        ' Nothing for a Decimal is zero, so an unset amount reads as 0 and an unset PaidDate as
        ' the default Date.
        mPaidAmt = Nothing
    End Sub

    ''' <summary>
    ''' Left empty, so Verify adds no broken rules and every instance passes validation.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
