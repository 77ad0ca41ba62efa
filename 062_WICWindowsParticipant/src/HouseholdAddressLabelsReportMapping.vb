' Maps nine household address label fields, from StateWicId through WicStatus, onto
' HouseholdAddressLabels_ttx, with each name paired with itself.
Imports WIC.Reporting

Public Class HouseholdAddressLabelsReportMapping
    Inherits TTXTableMapping

    Public Sub New()
        MyBase.New("HouseholdAddressLabels_ttx", "HouseholdAddressLabel")
        'Define the schema
        Dim fields(8) As TTXFieldMapping
        fields(0) = New TTXFieldMapping("StateWicId", "StateWicId")
        fields(1) = New TTXFieldMapping("FirstName", "FirstName")
        fields(2) = New TTXFieldMapping("MiddleInitial", "MiddleInitial")
        fields(3) = New TTXFieldMapping("LastName", "LastName")
        ' Slot order puts City after State and Zip, so anything reading the fields by position
        ' sees that order.
        fields(4) = New TTXFieldMapping("Address", "Address")
        fields(5) = New TTXFieldMapping("State", "State")
        fields(6) = New TTXFieldMapping("Zip", "Zip")
        fields(7) = New TTXFieldMapping("City", "City")
        fields(8) = New TTXFieldMapping("WicStatus", "WicStatus")
        TTXFieldMappings = fields
    End Sub
End Class
