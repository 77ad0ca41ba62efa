Partial Class ctlDemographics
    Inherits WIC.Windows.Vendor.ctlTabBase

    Friend WithEvents colContactType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colContactTypeDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSalutation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFirstName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLastName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTelephone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEmail As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblOwnershipTypeVal As System.Windows.Forms.Label
    Friend WithEvents lstOtherWICPrograms As System.Windows.Forms.ListBox
    Friend WithEvents lblOtherWicProgramsServed As System.Windows.Forms.Label
    Friend WithEvents lstSharedAgencies As System.Windows.Forms.ListBox
    Friend WithEvents lblSharedLocalClinics As System.Windows.Forms.Label
    Friend WithEvents lstSharedLocalClinics As System.Windows.Forms.ListBox
    Friend WithEvents txtDirections As System.Windows.Forms.TextBox
    Friend WithEvents lblDirectionsToTheStore As System.Windows.Forms.Label
    Friend WithEvents colAddressEdit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents colAddressCrossRefID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddressType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddressTypeDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddress1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddress2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddressCity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddressCounty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddressState As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddressZip As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cbAPLType As System.Windows.Forms.ComboBox
    Friend WithEvents lblAPLType As System.Windows.Forms.Label
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
