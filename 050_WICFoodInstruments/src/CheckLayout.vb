' Holds the settings of one check print layout as plain properties, each backed by a private field
' and passed through unchanged, with no range or null checks. The constructor resets every scalar
' and then gives the layout a new CheckLayoutDetails instance, so details added to one layout
' built this way are not seen by another. Nothing here copies LayoutID into the details, so
' callers that fill the collection must keep those IDs in step themselves.
Imports DRALENIA.BPDS.Base

''' <summary>
''' Page layout for printing checks, owning its collection of field details. Unlike its details, it
''' does not inherit BusinessObject, so it has no field mappings.
''' </summary>
Public Class CheckLayout

#Region "Properties"

    ''' <summary>
    ''' Key of the layout; assigning it does not change the LayoutID of any detail already held in
    ''' mCheckLayoutDetails.
    ''' </summary>
    Private mLayoutID As Integer
    Private mDescription As String
    ''' <summary>
    ''' ChecksPerPage, CheckHeight and CheckItemOffset accept any Integer, including zero and
    ''' negatives, and start at zero, so code that divides or multiplies by them cannot assume a
    ''' positive value.
    ''' </summary>
    Private mChecksPerPage As Integer
    Private mCheckHeight As Integer
    Private mCheckItemOffset As Integer
    Private mCreateUserID As String
    Private mCreateDttm As Date
    Private mModifyUserId As String
    Private mModifyDttm As Date
    ''' <summary>
    ''' The details collection is never Nothing after construction, but the setter accepts any
    ''' value, including Nothing.
    ''' </summary>
    Private mCheckLayoutDetails As New CheckLayoutDetails()
    Private mUseThisLayout As Boolean

    Public Property LayoutID() As Integer
        Get
            Return mLayoutID
        End Get
        Set(ByVal Value As Integer)
            mLayoutID = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

    Public Property ChecksPerPage() As Integer
        Get
            Return mChecksPerPage
        End Get
        Set(ByVal Value As Integer)
            mChecksPerPage = Value
        End Set
    End Property

    Public Property CheckHeight() As Integer
        Get
            Return mCheckHeight
        End Get
        Set(ByVal Value As Integer)
            mCheckHeight = Value
        End Set
    End Property

    Public Property CheckItemOffset() As Integer
        Get
            Return mCheckItemOffset
        End Get
        Set(ByVal Value As Integer)
            mCheckItemOffset = Value
        End Set
    End Property

    Public Property CreateUserID() As String
        Get
            Return mCreateUserID
        End Get
        Set(ByVal Value As String)
            mCreateUserID = Value
        End Set
    End Property

    Public Property CreateDttm() As Date
        Get
            Return mCreateDttm
        End Get
        Set(ByVal Value As Date)
            mCreateDttm = Value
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

    Public Property ModifyDttm() As Date
        Get
            Return mModifyDttm
        End Get
        Set(ByVal Value As Date)
            mModifyDttm = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning replaces the collection this layout refers to, and the instance it held before is
    ''' no longer reached through this layout.
    ''' </summary>
    Public Property CheckLayoutDetails() As CheckLayoutDetails
        Get
            Return mCheckLayoutDetails
        End Get
        Set(ByVal Value As CheckLayoutDetails)
            mCheckLayoutDetails = Value
        End Set
    End Property

    Public Property UseThisLayout() As Boolean
        Get
            Return mUseThisLayout
        End Get
        Set(ByVal Value As Boolean)
            mUseThisLayout = Value
        End Set
    End Property

#End Region


    ''' <summary>
    ''' Strings start empty and numbers start at zero. Dates stay at the Date default, and
    ''' UseThisLayout starts False.
    ''' </summary>
    Public Sub New()
        mLayoutID = 0
        mDescription = ""
        mChecksPerPage = 0
        mCheckHeight = 0
        mCheckItemOffset = 0
        mCreateUserID = ""
        ' Assigning Nothing to a Date gives its default value, so an unset CreateDttm or
        ' ModifyDttm compares equal to Nothing and to Date.MinValue.
        mCreateDttm = Nothing
        mModifyUserId = ""
        mModifyDttm = Nothing

        ' The field initializer has already built one collection; this line replaces it with
        ' another, so the constructor's instance is the one a new layout holds.
        mCheckLayoutDetails = New CheckLayoutDetails()

    End Sub

End Class
