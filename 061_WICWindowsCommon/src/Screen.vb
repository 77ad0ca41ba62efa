''' <summary>
''' Models a screen of nine text lines together with a screen type and a navigation style. Lines are
''' addressed 1 to 9 through the default indexer, which is backed by a ten-slot array whose slot 0
''' the indexer never reaches. Setting the type to Signature also resets the navigation style to
''' NavNone, so NavigationStyle has to be set after ScreenType if it is meant to stick.
''' </summary>
Public Class Screen

    ''' <summary>
    ''' ReDim mLine(9) gives indices 0 through 9; the constructor fills 1 to 9 with a single space.
    ''' </summary>
    Private mLine() As String
    Private mScreenType As ScreenTypeEnum
    Private mNavStyle As NavigationStyleTypeEnum

    ''' <summary>
    ''' Counts the unused slot 0 as well, so a new screen reports 10.
    ''' </summary>
    Public ReadOnly Property LineCount() As Integer
        Get
            Return mLine.Length
        End Get
    End Property
    ''' <summary>
    ''' The index is a String compared with numbers, so "3" passes the range check and CInt turns it
    ''' into 3, while a non-numeric string fails that conversion with an exception.
    ''' </summary>
    Default Public Property Line(ByVal index As String) As String
        Get
            Try
                If index >= 1 And index <= 9 Then
                    Return mLine(CInt(index))
                Else
                    Throw New Exception("invalid line number. must be interger between 1 and 9")
                End If
            Catch e As Exception
                Throw e
            End Try
        End Get
        Set(ByVal value As String)
            Try
                If index >= 1 And index <= 9 Then
                    ' A line of 70 characters is stored, while 71 or more raise the exception
                    ' below; a Nothing value fails at value.Length.
                    If value.Length <= 70 Then
                        mLine(CInt(index)) = value
                    Else
                        Throw New Exception("text cannot exceed 55 characters.")
                    End If
                Else
                    Throw New Exception("invalid line number. must be interger between 1 and 9")
                End If
            Catch e As Exception
                Throw e
            End Try
        End Set
    End Property
    ''' <summary>
    ''' Many names alias the same four values; for example OK, Accept, OKButton and SignatureOK all
    ''' equal 2 and compare equal.
    ''' </summary>
    Public Enum ButtonTypeEnum As Integer
        ButtonPrevious = 0
        ButtonNext = 1
        ButtonOk = 2
        ButtonCancel = 3
        [Next] = ButtonNext
        Previous = ButtonPrevious
        SignatureOK = ButtonOk
        SignatureCancel = ButtonCancel
        Cancel = ButtonCancel
        Forward = ButtonNext
        OK = ButtonOk
        BackButton = ButtonPrevious
        ForwardButton = ButtonNext
        OKButton = ButtonOk
        CancelButton = ButtonCancel
        Backward = ButtonPrevious
        Accept = ButtonOk
    End Enum
    ''' <summary>
    ''' Aliases share values: None, DoneOnly and NavigationNotAllowed are all 0, and
    ''' BackwardNavigation equals NavPrevNext, which is 2.
    ''' </summary>
    Public Enum NavigationStyleTypeEnum As Integer
        NavNone = 0
        NavNext = 1
        NavPrevNext = 2
        None = NavNone
        [Next] = NavNext
        Next_Previous = NavPrevNext
        DoneOnly = NavNone
        ForwardNavigation = NavNext
        BackwardNavigation = NavPrevNext
        NavigationNotAllowed = NavNone
    End Enum
    Public Enum ScreenTypeEnum As Integer
        Text = 0
        Signature = 1
        SignaturePrompt = Signature
        Large = Signature
        Standard = Text
        Graphic = Signature
        Capture = Signature
    End Enum
    Public Property ScreenType() As ScreenTypeEnum
        Get
            Return mScreenType
        End Get
        Set(ByVal value As ScreenTypeEnum)
            mScreenType = value
            ' SignaturePrompt, Large, Graphic and Capture are the same value 1, so setting any of
            ' them also clears navigation.
            If mScreenType = ScreenTypeEnum.Signature Then
                mNavStyle = NavigationStyleTypeEnum.NavNone
            End If
        End Set
    End Property

    Public Property NavigationStyle() As NavigationStyleTypeEnum
        Get
            Return mNavStyle
        End Get
        Set(ByVal value As NavigationStyleTypeEnum)
            mNavStyle = value
        End Set
    End Property

    Public Sub New()
        ReDim mLine(9)

        ' Goes through the property setters; Text is not Signature, so the navigation style is set
        ' to NavNone explicitly on the next line.
        ScreenType = ScreenTypeEnum.Text
        NavigationStyle = NavigationStyleTypeEnum.NavNone

        ' Lines start as one space rather than Nothing, so a getter on a new screen returns " ".
        mLine(1) = " "
        mLine(2) = " "
        mLine(3) = " "
        mLine(4) = " "
        mLine(5) = " "
        mLine(6) = " "
        mLine(7) = " "
        mLine(8) = " "
        mLine(9) = " "
    End Sub

End Class
