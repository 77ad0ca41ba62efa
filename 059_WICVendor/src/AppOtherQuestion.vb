''' <summary>
''' Application-side copy of an answer to another question of the vendor survey, stored in
''' APPOTHERQUESTIONRESPONSE along with its follow-up activity id.
''' </summary>
Public Class AppOtherQuestion

    Inherits WIC.Vendor.OtherQuestion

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

    Protected Overrides Sub InitObject()

        MyBase.InitObject()

        FieldMappings.TableName = "APPOTHERQUESTIONRESPONSE"
        FieldMappings.Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FollowUpActivityId", "FOLLOWUPACTIVITYID", True, "Int32", 7))
        FieldMappings.Item("VendorId").IsPrimaryKey = False

        FieldValues.Load(FieldMappings)

    End Sub

End Class
