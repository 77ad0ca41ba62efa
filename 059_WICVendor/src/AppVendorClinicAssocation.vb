' Extends VendorClinicAssociation with a follow-up activity id stored in APPVENDORSSASSOCIATION.
' The constructor runs InitObject to retarget the inherited mappings, and Copy takes the agency,
' service site and vendor ids from an existing association.
Imports DRALENIA.BPDS.DataAccess

Public Class AppVendorClinicAssocation

    Inherits WIC.Vendor.VendorClinicAssociation

#Region "Private Variables"

    Private mFollowUpActivityId As Integer

#End Region

#Region "Public Properties"

    Public Property FollowUpActivityId() As Integer
        Get
            Return mFollowUpActivityId
        End Get
        Set(ByVal value As Integer)
            mFollowUpActivityId = value
        End Set
    End Property

#End Region

    Public Sub Copy(ByVal obj As WIC.Vendor.VendorClinicAssociation)

        With obj
            Me.AgencyId = .AgencyId
            Me.ServiceSiteId = .ServiceSiteId
            Me.VendorId = .VendorId

        End With

    End Sub
    Public Sub New()

        MyBase.New()

        InitObject()

    End Sub

    Protected Overrides Sub InitObject()

        MyBase.InitObject()

        FieldMappings.TableName = "APPVENDORSSASSOCIATION"
        FieldMappings.Add(New FieldMapping("FollowUpActivityId", "FOLLOWUPACTIVITYID", True, "Int32", 7))
        ' VendorId is explicitly not a primary key in this table, as in APPVENDOR and unlike the
        ' agency association.
        FieldMappings.Item("VendorId").IsPrimaryKey = False

        FieldValues.Load(FieldMappings)

    End Sub

End Class
