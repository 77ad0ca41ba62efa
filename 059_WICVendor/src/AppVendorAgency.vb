' Extends VendorAgency with a follow-up activity id and maps it to the APPVENDORLAASSOCIATION
' table. Copy pulls the three vendor-agency values from an existing VendorAgency and leaves
' FollowUpActivityId to be set separately.
Imports DRALENIA.BPDS.DataAccess

Public Class AppVendorAgency

    Inherits WIC.Vendor.VendorAgency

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

    ''' <summary>
    ''' Only VendorId, AgencyId and IsPrimaryAgency are taken from obj, which must not be Nothing.
    ''' </summary>
    Public Sub Copy(ByVal obj As WIC.Vendor.VendorAgency)

        With obj
            Me.VendorId = .VendorId
            Me.AgencyId = .AgencyId
            Me.IsPrimaryAgency = .IsPrimaryAgency

        End With

    End Sub
    Public Sub New()

        MyBase.New()

        InitObject()

    End Sub

    Protected Overrides Sub InitObject()

        MyBase.InitObject()

        FieldMappings.TableName = "APPVENDORLAASSOCIATION"
        FieldMappings.Add(New FieldMapping("FollowUpActivityId", "FOLLOWUPACTIVITYID", True, "Int32", 7))
        ' Unlike the APPVENDOR mapping, VendorId stays marked as primary key here.
        FieldMappings.Item("VendorId").IsPrimaryKey = True

        FieldValues.Load(FieldMappings)

    End Sub

End Class
