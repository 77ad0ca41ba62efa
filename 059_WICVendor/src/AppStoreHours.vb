''' <summary>
''' Application-side copy of a vendor's store hours, stored in APPSTOREHOURS along with its
''' follow-up activity id.
''' </summary>
Public Class AppStoreHours

    Inherits WIC.Vendor.StoreHoursItem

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
    ''' Copies the vendor id and the opening and closing time of each day; FollowUpActivityId is
    ''' left as it was.
    ''' </summary>
    Public Overloads Sub Copy(ByVal obj As WIC.Vendor.StoreHoursItem)

        With obj
            Me.VendorId = .VendorId
            Me.MondayOpen = .MondayOpen
            Me.MondayClose = .MondayClose
            Me.TuesdayOpen = .TuesdayOpen
            Me.TuesdayClose = .TuesdayClose
            Me.WednesdayOpen = .WednesdayOpen
            Me.WednesdayClose = .WednesdayClose
            Me.ThursdayOpen = .ThursdayOpen
            Me.ThursdayClose = .ThursdayClose
            Me.FridayOpen = .FridayOpen
            Me.FridayClose = .FridayClose
            Me.SaturdayOpen = .SaturdayOpen
            Me.SaturdayClose = .SaturdayClose
            Me.SundayOpen = .SundayOpen
            Me.SundayClose = .SundayClose
        End With

    End Sub

    Protected Overrides Sub InitObject()

        MyBase.InitObject()

        FieldMappings.TableName = "APPSTOREHOURS"
        FieldMappings.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FollowUpActivityId", "FOLLOWUPACTIVITYID", True, "Int32", 7))
        FieldMappings.Item("VendorId").IsPrimaryKey = False

        FieldValues.Load(FieldMappings)

    End Sub

End Class
