' Presents a pick-one list whose options arrive as a single pipe-delimited string. The constructor
' only stores the instructions, item string, captions and icon, and the Load handler applies them
' and splits the string on "|" into rows: "A|B|C" yields three rows, and an empty string yields
' one blank row. Double-clicking a row or pressing OK sets DialogResult to OK only when a row is
' selected, and OK with nothing selected shows a prompt instead. Cancel sets DialogResult to
' Cancel and closes the form. The caller reads SelectedItem, the zero-based index of the chosen
' row, or -1 when none is selected.
Partial Public Class frmListPicker

#Region "Class Properties and Variables"

#Region " Properties "

    Private mInstructions As String = ""
    Private mListBoxItems As String = ""
    Private mGroupBoxHeader As String = ""
    Private mFormHeader As String = ""
    Private mIcon As Icon

    Public ReadOnly Property SelectedItem() As Integer
        Get
            Return lbData.SelectedIndex
        End Get
    End Property
#End Region

#End Region

#Region " Public Methods "

#Region " New "

    Public Sub New(ByVal Instructions As String, ByVal ListBoxItems As String, ByVal GroupBOxHeader As String, _
    ByVal FormHeader As String, ByVal icon As Icon)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        mInstructions = Instructions
        mListBoxItems = ListBoxItems
        mGroupBoxHeader = GroupBOxHeader
        mFormHeader = FormHeader
        mIcon = icon

    End Sub
#End Region

#End Region

#Region " Event Handlers and Routines "

    Private Sub frmListPicker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim lo_Resources As WIC.Common.ResourceManager = New WIC.Common.ResourceManager
        Try
            Me.Icon = mIcon
            lblInstructions.Text = mInstructions
            GroupBox1.Text = mGroupBoxHeader
            Me.Text = mFormHeader

            Dim Items() As String = mListBoxItems.Split("|"c)
            lbData.Items.Clear()
            Dim i As Integer
            For i = 0 To Items.Length - 1
                lbData.Items.Add(Items(i))
            Next
        Catch ex As Exception
            Throw ex
        Finally
            lo_Resources = Nothing
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    Private Sub lbData_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbData.DoubleClick
        If lbData.SelectedIndex > -1 Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If lbData.SelectedIndex > -1 Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            MsgBox("Please make a selection.", MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

#End Region
End Class
