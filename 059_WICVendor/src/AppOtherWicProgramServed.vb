''' <summary>
''' Application-side copy of another WIC program a store serves, stored in
''' APPOTHERWICPROGRAMSERVED along with its follow-up activity id.
''' </summary>
Public Class AppOtherWicProgramServed

    Inherits WIC.Vendor.OtherWicProgramsServedListItem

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
    ''' Copies only VendorId and OtherProgramId; FollowUpActivityId is left as it was.
    ''' </summary>
    Public Overloads Sub Copy(ByVal obj As WIC.Vendor.OtherWicProgramsServedListItem)

        With obj
            Me.VendorId = .VendorId
            Me.OtherProgramId = .OtherProgramId
        End With

    End Sub

    Protected Overrides Sub InitObject()

        MyBase.InitObject()

        FieldMappings.TableName = "APPOTHERWICPROGRAMSERVED"
        FieldMappings.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FollowUpActivityId", "FOLLOWUPACTIVITYID", True, "Int32", 7))
        FieldMappings.Item("VendorId").IsPrimaryKey = False

        FieldValues.Load(FieldMappings)

    End Sub

End Class
