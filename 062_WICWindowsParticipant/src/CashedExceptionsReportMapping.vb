' Describes the cashed exceptions report. The base constructor receives
' "VoidVoidStolenAndCashed_TTX"-style table name "VoidStolenAndCashed_TTX" and the list item name
' "CashedExceptionsListItem". Fifteen field pairs then go to TTXFieldMappings.
Imports WIC.Reporting

Public Class CashedExceptionsReportMapping
    Inherits TTXTableMapping


    Public Sub New()

        MyBase.New("VoidStolenAndCashed_TTX", "CashedExceptionsListItem")

        Dim fieldMapping() As TTXFieldMapping

        ' Bound 14 gives fifteen slots, 0 to 14.
        ReDim fieldMapping(14)


        fieldMapping(0) = (New TTXFieldMapping("AgencyID", "AgencyId"))

        fieldMapping(1) = (New TTXFieldMapping("AgencyName", "AgencyName"))

        fieldMapping(2) = (New TTXFieldMapping("VoidCode", "VoidCode"))

        fieldMapping(3) = (New TTXFieldMapping("StaffId", "StaffId"))

        fieldMapping(4) = (New TTXFieldMapping("ProgramCode", "ProgramCode"))

        ' The two names differ here: "ServiceSiteId" pairs with "ClinicId".
        fieldMapping(5) = (New TTXFieldMapping("ServiceSiteId", "ClinicId"))

        ' "SerialNo" pairs with "SerialNumber"; the two are not spelled alike.
        fieldMapping(6) = (New TTXFieldMapping("SerialNo", "SerialNumber"))

        fieldMapping(7) = (New TTXFieldMapping("StateWicId", "StateWicId"))

        fieldMapping(8) = (New TTXFieldMapping("FoodInstrumentType", "FoodInstrumentType"))

        fieldMapping(9) = (New TTXFieldMapping("PaidAmount", "PaidAmount"))

        fieldMapping(10) = (New TTXFieldMapping("PaidDate", "PaidDate"))

        fieldMapping(11) = (New TTXFieldMapping("VoidDate", "VoidDate"))

        fieldMapping(12) = (New TTXFieldMapping("StolenDate", "StolenDate"))

        ' The first name "VodedReason" pairs with "VoidedReason". Keep both exactly as written.
        fieldMapping(13) = (New TTXFieldMapping("VodedReason", "VoidedReason"))

        ' "VoidedStolenFlag" pairs with "VoidStolenFlag".
        fieldMapping(14) = (New TTXFieldMapping("VoidedStolenFlag", "VoidStolenFlag"))

        ' Assigned after all fifteen slots are filled.
        TTXFieldMappings = fieldMapping


    End Sub


End Class
