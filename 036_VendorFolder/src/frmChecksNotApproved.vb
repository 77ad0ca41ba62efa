''' <summary>
''' Returned benefits not approved for payment: as the approved benefits dialog, with the reason
''' each benefit was denied.
''' </summary>
Public Class frmChecksNotApproved
    Inherits frmChecksApproved

    Public Sub New(ByVal vendorInfo As WIC.Vendor.VendorInfo)
        MyBase.New(vendorInfo, "Benefits Not Approved")
    End Sub

End Class
