''' <summary>
''' Enrollees list item object
''' </summary>
Public Class EnrolleesListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Vars "

    ''' <summary>
    ''' Nothing on an Integer is 0, so a fresh item starts with Count 0 and the three text fields
    ''' empty rather than Nothing.
    ''' </summary>
    Private mStateCode As String
    Private mCounty As String
    Private mLegalMunicipality As String
    Private mCount As Integer

#End Region

#Region " Properties "

    Public Property StateCode As String
        Get
            Return mStateCode
        End Get
        Set(ByVal value As String)
            mStateCode = value
        End Set
    End Property

    Public Property County As String
        Get
            Return mCounty
        End Get
        Set(ByVal value As String)
            mCounty = value
        End Set
    End Property

    Public Property LegalMunicipality As String
        Get
            Return mLegalMunicipality
        End Get
        Set(ByVal value As String)
            mLegalMunicipality = value
        End Set
    End Property

    Public Property Count As Integer
        Get
            Return mCount
        End Get
        Set(ByVal value As Integer)
            mCount = value
        End Set
    End Property

#End Region

#Region " Initialize "

    Public Sub New()
        MyBase.new()
    End Sub

    ''' <summary>
    ''' No checks are made here, so verifying this item adds no rules of its own.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

    ''' <summary>
    ''' Init for a new object
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Takes the column mappings from EnrolleesListItemMapping and loads them into FieldValues,
        ' then resets the four private fields; the mapping entries carry the same names as this
        ' object's properties.
        FieldMappings = Mapping.EnrolleesListItemMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mStateCode = ""
        mCounty = ""
        mLegalMunicipality = ""
        mCount = Nothing

    End Sub

#End Region

End Class
