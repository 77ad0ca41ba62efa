' Shows a note's text read-only, with a label naming an application area. The caller sets NoteText
' and CurrentApplicationAreaCode before showing the form. On Load, the text box is filled and
' locked, and the label's description is looked up in the dictionary's ApplicationArea category.
' When no area code was given, code "17" is used instead, and the Close button simply closes the
' form.
Imports WIC.Common
Imports System.Data
Imports WIC.LocalCache

Partial Public Class frmViewHealthNote
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Class constants "

#End Region

#Region " Form member variables "

#End Region

#Region " Properties "
    Private mNoteText As String
    Public Property NoteText() As String
        Get
            Return mNoteText
        End Get
        Set(ByVal Value As String)
            mNoteText = Value
        End Set
    End Property

    ''' <summary>
    ''' When left empty or unset, Load falls back to area code "17".
    ''' </summary>
    Private mCurrentApplicationAreaCode As String
    Public Property CurrentApplicationAreaCode() As String
        Get
            Return mCurrentApplicationAreaCode
        End Get
        Set(ByVal Value As String)
            mCurrentApplicationAreaCode = Value
        End Set
    End Property

#End Region

#Region " Constructor "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region " Form event handlers "

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub frmViewHealthNote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Dim oSecurity As New WIC.Common.ResourceManager()
            Me.Icon = oSecurity.GetIcon(4180D)
            oSecurity = Nothing

            txtNoteText.Text = NoteText
            txtNoteText.ReadOnly = True
            txtNoteText.Refresh()
            ' Places the caret at the start with nothing selected, so the note text is not shown
            ' highlighted.
            txtNoteText.Select(0, 0)

            Me.Text = "Full Page View"

            ' In Visual Basic a Nothing string compares equal to "", so an unset property also
            ' takes this branch.
            If mCurrentApplicationAreaCode = "" Then
                lblApplicationName.Text = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.ApplicationArea, "17", False)
            Else
                lblApplicationName.Text = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.ApplicationArea, mCurrentApplicationAreaCode, False)
            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try


    End Sub

#End Region

#Region " Form methods "



#End Region

End Class
