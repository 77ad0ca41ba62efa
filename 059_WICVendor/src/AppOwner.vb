''' <summary>
''' Application-side copy of a store owner, stored in APPOWNER along with its follow-up activity
''' id. Owner itself carries no field mappings, so the owner columns are mapped here.
''' </summary>
Public Class AppOwner

    Inherits WIC.Vendor.Owner

#Region "Private Variables"

    ''' <summary>
    ''' This field is not part of Owner; InitObject adds it as the first column of the APPOWNER
    ''' mapping.
    ''' </summary>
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
    ''' Copies the owner's name, address, telephone, SSN, store counts and ids;
    ''' FollowUpActivityId is left as it was.
    ''' </summary>
    Public Overloads Sub Copy(ByVal obj As WIC.Vendor.Owner)

        With obj
            ' Both OwnerId and VendorId are copied, so the application copy keeps the source
            ' owner's ids next to its own FollowUpActivityId.
            Me.OwnerId = .OwnerId
            Me.VendorId = .VendorId
            Me.VendorName = .VendorName
            Me.Salutation = .Salutation
            Me.LastName = .LastName
            Me.FirstName = .FirstName
            Me.MiddleInitial = .MiddleInitial
            Me.Address1 = .Address1
            Me.Address2 = .Address2
            Me.City = .City
            Me.StateCode = .StateCode
            Me.ZipCode = .ZipCode
            Me.Telephone = .Telephone
            Me.SSN = .SSN
            ' The counts are copied as they are; the mapping below stores both of them as strings
            ' of at most 5 characters.
            Me.NonWicStoresCount = .NonWicStoresCount
            Me.WicStoresCount = .WicStoresCount
        End With

    End Sub

    Protected Overrides Sub InitObject()

        ' MyBase.InitObject runs first, and the FieldMappings it leaves are then replaced outright
        ' by the set built here.
        MyBase.InitObject()

        Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
        With mappings
            .TableName = "APPOWNER"
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FollowUpActivityId", "FOLLOWUPACTIVITYID", True, "Int32", 7))
            ' OwnerId is the only column given DataType.DbInt; every column after it is DbString
            ' with a size.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OwnerId", "OWNERID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.DbInt, 0))
            ' VendorId is mapped with False here, so among the columns only FollowUpActivityId and
            ' OwnerId carry the True flag.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VENDORID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbString, 6))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Salutation", "SALUTATION", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbString, 10))
            ' The last argument is each string column's size: LastName and FirstName 30,
            ' MiddleInitial 1, StateCode 2, ZipCode and SSN 9, Telephone 10.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LastName", "LASTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbString, 30))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FirstName", "FIRSTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbString, 30))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MiddleInitial", "MIDDLEINITIAL", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbString, 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Address1", "ADDRESS1", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbString, 50))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Address2", "ADDRESS2", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbString, 50))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("City", "CITY", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbString, 30))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateCode", "STATECODE", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbString, 2))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ZipCode", "ZIPCODE", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbString, 9))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Telephone", "TELEPHONE", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbString, 10))
            ' SSN is mapped as a plain 9-character string column, the same way as the other text
            ' columns.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SSN", "SSN", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbString, 9))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("NonWicStoresCount", "NONWICSTORESCOUNT", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbString, 5))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicStoresCount", "WICSTORESCOUNT", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbString, 5))
        End With
        ' The mappings are assigned only once the list is complete, replacing the base mappings in
        ' a single step.
        FieldMappings = mappings

        ' Values are loaded only after the mappings are set, so FieldValues includes every column.
        FieldValues.Load(FieldMappings)

    End Sub

End Class
