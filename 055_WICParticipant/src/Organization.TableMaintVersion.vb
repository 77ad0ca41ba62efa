''' <summary>
''' Holds one organization record as auto-properties on a TableMaintBase. InitObject loads the
''' mapping table into FieldValues, sets both ids to -1 and clears the other fields. Verify performs
''' no checks. Organizations gives callers typed indexed access to a business-object collection of
''' these records.
''' </summary>
Public Class Organization
    Inherits WIC.TableMaintBase

#Region "Properties"

    Public Property OrganizationId As Integer
    Public Property StateOrganizationId As String
    Public Property OrganizationName As String
    Public Property OrganizationTypeId As Integer
    Public Property OrganizationType As String
    Public Property ClinicId As String
    Public Property AllowContact As String
    Public Property CreateUserId As String
    Public Property CreateDate As DateTime
    Public Property ModifyUserId As String
    Public Property ModifyDate As DateTime
    Public Property StatusCode As String

#End Region

#Region "Methods "

    Protected Overrides Sub InitObject()
        ' FieldMappings must be set before FieldValues.Load, because Load reads the mappings it is
        ' handed.
        FieldMappings = Mapping.OrganizationMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        OrganizationId = -1
        StateOrganizationId = ""
        OrganizationName = ""
        OrganizationTypeId = -1
        ClinicId = Nothing
        CreateUserId = ""
        ' Nothing on a DateTime yields DateTime.MinValue, not a null.
        CreateDate = Nothing
        ModifyDate = Nothing
        ModifyUserId = ""
        StatusCode = ""
    End Sub

    Public Overrides Sub Verify()
    End Sub

#End Region

End Class

<Serializable()>
Public Class Organizations
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As Organization
        Get
            ' CType throws InvalidCastException if the stored item is not an Organization.
            Return CType(MyBase.Item(index), Organization)
        End Get
        Set(ByVal value As Organization)
            MyBase.Item(index) = value
        End Set
    End Property

End Class
