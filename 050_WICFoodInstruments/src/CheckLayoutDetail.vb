' Describes where and how one value is printed on a check: its position, font settings,
' justification, the name of the check property to print, and sample test text. Each property
' simply reads or writes its private field; only TestCharactersBlankIfNull adds logic, turning a
' Nothing sample into an empty string. No constructor is declared, so string fields begin as
' Nothing and numbers at zero until a caller fills them. Because the Verify override is empty, any
' combination of values passes verification.
Imports DRALENIA.BPDS

''' <summary>
''' One field of a check print layout, linked to its layout by LayoutID. It holds position, font
''' settings, justification and the CheckPropertyName for the field. Verify performs no checks.
''' </summary>
Public Class CheckLayoutDetail
    Inherits BusinessObject

#Region "Properties"
    Private mFieldID As Integer
    ''' <summary>
    ''' Meant to match the LayoutID of the owning CheckLayout, but neither class sets or checks this
    ''' link, so it holds only if the code filling the collection assigns it.
    ''' </summary>
    Private mLayoutID As Integer
    Private mDescription As String
    ''' <summary>
    ''' XPosition and YPosition are stored as given, with no bounds check against the page or
    ''' against the layout's CheckHeight.
    ''' </summary>
    Private mXPosition As Integer
    Private mYPosition As Integer
    Private mFontID As Integer
    ''' <summary>
    ''' FontValue, FontID, FontFamily and FontSize are independent, and setting one never updates
    ''' the others, so each reader has to choose which one to use.
    ''' </summary>
    Private mFontValue As String
    Private mRightJustified As Boolean
    ''' <summary>
    ''' This is only a name held as text, and nothing here checks that a property of that name
    ''' exists.
    ''' </summary>
    Private mCheckPropertyName As String
    ''' <summary>
    ''' Starts as Nothing, and TestCharactersBlankIfNull is the accessor that turns that case into
    ''' an empty string.
    ''' </summary>
    Private mTestCharacters As String
    Private mCreateUserId As String
    Private mCreateDttm As Date
    Private mModifyUserId As String
    Private mModifyDttm As Date
    ''' <summary>
    ''' FontFamily and FontSize are kept as text, separate from the numeric FontID and from
    ''' FontValue.
    ''' </summary>
    Private mFontFamily As String
    ''' <summary>
    ''' FontSize is text, so a value such as "10" is never parsed or range-checked here.
    ''' </summary>
    Private mFontSize As String

    Public Property FontValue() As String
        Get
            Return mFontValue
        End Get
        Set(ByVal Value As String)
            mFontValue = Value
        End Set
    End Property

    Public Property FieldID() As Integer
        Get
            Return mFieldID
        End Get
        Set(ByVal Value As Integer)
            mFieldID = Value
        End Set
    End Property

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

    Public Property XPosition() As Integer
        Get
            Return mXPosition
        End Get
        Set(ByVal Value As Integer)
            mXPosition = Value
        End Set
    End Property

    Public Property YPosition() As Integer
        Get
            Return mYPosition
        End Get
        Set(ByVal Value As Integer)
            mYPosition = Value
        End Set
    End Property

    Public Property FontID() As Integer
        Get
            Return mFontID
        End Get
        Set(ByVal Value As Integer)
            mFontID = Value
        End Set
    End Property

    Public Property RightJustified() As Boolean
        Get
            Return mRightJustified
        End Get
        Set(ByVal Value As Boolean)
            mRightJustified = Value
        End Set
    End Property

    Public Property CheckPropertyName() As String
        Get
            Return mCheckPropertyName
        End Get
        Set(ByVal Value As String)
            mCheckPropertyName = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns "" instead of Nothing, so callers can measure or join the sample text without a null
    ''' check. This property is read-only; set the value through TestCharacters.
    ''' </summary>
    ReadOnly Property TestCharactersBlankIfNull() As String
        Get
            If mTestCharacters Is Nothing Then
                Return ""
            Else
                ' Reads back through the TestCharacters getter, so a non-Nothing value is returned
                ' as stored: "ABC" gives "ABC", and an empty string stays empty. Only Nothing
                ' takes the branch above.
                Return TestCharacters
            End If
        End Get

    End Property
    Public Property TestCharacters() As String
        Get
            Return mTestCharacters
        End Get
        Set(ByVal Value As String)
            mTestCharacters = Value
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
    Public Property FontFamily() As String
        Get
            Return mFontFamily
        End Get
        Set(ByVal Value As String)
            mFontFamily = Value
        End Set
    End Property
    Public Property FontSize() As String
        Get
            Return mFontSize
        End Get
        Set(ByVal Value As String)
            mFontSize = Value
        End Set
    End Property
#End Region

#Region "VerifyImplementation"

    ''' <summary>
    ''' No validation is applied to layout fields.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
