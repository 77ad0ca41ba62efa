' Maps the FoodInstrumentRedeemed_ttx report table to FoodInstrumentsRedeemed, pairing four fields
' that use the same name on both sides.
Option Explicit On

Imports WIC.Reporting

Public Class FoodInstrumentsRedeemedMappings
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("FoodInstrumentRedeemed_ttx", "FoodInstrumentsRedeemed")
        ' An upper bound of 3 gives four slots (indices 0 to 3), so adding a field means raising
        ' this bound.
        Dim _fld As TTXFieldMapping() = New TTXFieldMapping(3) {}

        _fld(0) = New TTXFieldMapping("ParticipationDate", "ParticipationDate")
        _fld(1) = New TTXFieldMapping("SerialNo", "SerialNo")
        _fld(2) = New TTXFieldMapping("PaidDate", "PaidDate")
        _fld(3) = New TTXFieldMapping("PaidAmt", "PaidAmt")

        TTXFieldMappings = _fld
    End Sub
End Class
