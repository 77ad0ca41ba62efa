''' <summary>
''' Fixed location list item object
''' </summary>
Public Class FixedLocationListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Vars "

    Private mFixedLocationId As Integer
    Private mDescription As String
    Private mCreateUserId As String
    ''' <summary>
    ''' A Date field set to Nothing holds Date.MinValue, which this class uses for an unset create
    ''' or modify date.
    ''' </summary>
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

#End Region

#Region " Properties "

    ''' <summary>
    ''' Integer key of the fixed location; it is the only numeric entry in the mapping, and that
    ''' entry is not nullable.
    ''' </summary>
    Public Property FixedLocationId As Integer
        Get
            Return mFixedLocationId
        End Get
        Set(ByVal value As Integer)
            mFixedLocationId = value
        End Set
    End Property

    Public Property Description As String
        Get
            Return mDescription
        End Get
        Set(ByVal value As String)
            mDescription = value
        End Set
    End Property

    Public Property CreateUserId As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property

    Public Property CreateDate As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As Date)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyUserId As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property ModifyDate As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As Date)
            mModifyDate = value
        End Set
    End Property

#End Region

#Region " Initialize "

    Public Sub New()
        MyBase.new()
    End Sub

    ''' <summary>
    ''' Init for a new object
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Loads the FixedLocationListItemMapping entries into FieldValues before the fields are
        ' reset; those entries cover the description, the id, the creator and the two dates.
        FieldMappings = Mapping.FixedLocationListItemMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mDescription = ""
        ' Nothing gives FixedLocationId 0 and both dates Date.MinValue, while the text fields
        ' start as empty strings.
        mFixedLocationId = Nothing
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing

    End Sub

    ''' <summary>
    ''' Verify makes no checks, so this item adds no rules of its own when verified.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
