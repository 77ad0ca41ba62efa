''' <summary>
''' Holds one participant's state WIC id, key, first name and last name as plain settable values,
''' and builds a display name from the two name fields on each read.
''' </summary>
Friend Class ServiceSiteParticipant

#Region "ServiceSiteParticipant members"

    Private mStateWicId As String
    ''' <summary>
    ''' Neither constructor sets this field, so it stays Nothing until it is assigned through Key.
    ''' </summary>
    Private mKey As String
    Private mFirstName As String
    Private mLastName As String

#End Region

#Region "ServiceSiteParticipant properties"

    Public Property Key() As String
        Get
            Return mKey
        End Get
        Set(ByVal value As String)
            mKey = value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal value As String)
            mFirstName = value
        End Set
    End Property

    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal value As String)
            mLastName = value
        End Set
    End Property

    Public ReadOnly Property FormattedName() As String
        Get
            ' Joins the names with one space and does no trimming, so "Ann" and Nothing give "Ann
            ' ".
            Return mFirstName & " " & mLastName
        End Get
    End Property

#End Region

#Region "ServiceSiteParticipant methods"

    ''' <summary>
    ''' Writes the backing fields directly and leaves mKey unset.
    ''' </summary>
    Public Sub New(ByVal StateWicId As String, ByVal FirstName As String, ByVal LastName As String)
        mStateWicId = StateWicId
        mFirstName = FirstName
        mLastName = LastName
    End Sub

    ''' <summary>
    ''' Leaves all four fields Nothing until they are set through the properties.
    ''' </summary>
    Public Sub New()
        'do nothing
    End Sub

#End Region

End Class
