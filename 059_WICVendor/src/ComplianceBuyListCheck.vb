''' <summary>
''' Holds one check row of a compliance buy list: a list id, a serial number string and
''' create/modify audit fields. InitObject loads ComplianceBuyListCheckMapping into FieldValues and
''' resets each member. ComplianceBuyListChecks is the typed collection that ComplianceBuyListItem
''' keeps in its Checks property.
''' </summary>
Public Class ComplianceBuyListCheck
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Member Variables"

''' <summary>
''' Starts at 0 after InitObject; no code here matches it against a ComplianceBuyListItem's id.
''' </summary>
Private mComplianceBuyListId As Integer
    Private mSerialNumber As String
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

#End Region

#Region "Public Properties"

Public Property ComplianceBuyListId() As Integer
Get
Return mComplianceBuyListId
End Get
Set(ByVal Value As Integer)
mComplianceBuyListId = Value
End Set
End Property

''' <summary>
''' Kept as a String, so leading zeros or letters in a serial number survive unchanged.
''' </summary>
Public Property SerialNumber() As String
Get
Return mSerialNumber
End Get
Set(ByVal Value As String)
mSerialNumber = Value
End Set
End Property

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

#End Region

#Region "Constructors"

    Sub New()

    End Sub

#End Region

#Region "Overrides Subs"

Protected Overrides Sub InitObject()
        ' Set before FieldValues.Load, which reads the mappings from the base class.
        MyBase.FieldMappings = Mapping.ComplianceBuyListCheckMapping.GetMappings()
        FieldValues.Load(MyBase.FieldMappings)

        ' Ids start at 0, strings empty, and dates at DateTime.MinValue.
        mComplianceBuyListId = 0
        mSerialNumber = ""
        mUpdateRecordCode = ""
        mCreateUserId = ""
        mCreateDate = DateTime.MinValue
        mModifyUserId = ""
        mModifyDate = DateTime.MinValue
    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

Public Class ComplianceBuyListChecks
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Typed indexer that hides the base one, so checks(i) returns a ComplianceBuyListCheck and
    ''' assignment writes into the base collection.
    ''' </summary>
    Default Shadows Property Item(ByVal index As Integer) As ComplianceBuyListCheck
        Get
            Return MyBase.Item(index)
        End Get
        Set(ByVal value As ComplianceBuyListCheck)
            MyBase.Item(index) = value
        End Set
    End Property
End Class
