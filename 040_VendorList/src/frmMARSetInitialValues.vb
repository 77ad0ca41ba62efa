' Lets the user enter initial MAR values for categories that lack one, shown one peer group at a
' time. On load it fetches the missing categories from the vendor service as XML into a typed
' dataset held by mMARCats, then loads peer groups and drops any that have no rows. The grid shows
' the selected group through a DataView over that one shared table. Edits enable Save once any row
' holds a positive CurrentMar, and saving, by button or on close, sends the whole dataset, every
' peer group included, back to the service.
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Vendor.RDGCommon
Imports WIC.Windows.Vendor
Imports WIC.ServiceAgents.ServiceInstance
Imports System.Data.SqlClient
Public Class frmMARSetInitialValues
	Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Column names used by SetUpGridPost to hide the key and count columns, leaving the
    ''' description and CurrentMar visible.
    ''' </summary>
    Private Class dgvCols
        Public Shared PeerGroup As String = "PeerGroup"
        Public Shared Cat As String = "Cat"
        Public Shared CatDesc As String = "CatDesc"
        Public Shared CurrentMar As String = "CurrentMar"
        Public Shared Cnt As String = "Cnt"
    End Class

#Region " Windows Form Designer generated code "

	Public Sub New(ByVal FormIcon As Icon)
		MyBase.New()

		'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The icon is cloned so the form holds its own copy, and the null-conditional passes
        ' Nothing through when no icon is given.
        Me.Icon = CType(FormIcon?.Clone, Icon)
	End Sub

#End Region

#Region "private member variables"

    Private mPeerGroups As PeerGroups
    Private mMARCats As EBTMARCats
    Private dv As DataView
    ''' <summary>
    ''' Stays True until Load has filled both collections, so the SelectedIndexChanged raised while
    ''' binding the combo does nothing.
    ''' </summary>
    Private bLoading As Boolean = True
    Private mResourceManager As ResourceManager
#End Region

#Region "private properties"
    ''' <summary>
    ''' Created lazily on first use, which is only the read-only warning in CellClick.
    ''' </summary>
    Private ReadOnly Property ResourceManager() As ResourceManager
        Get
            If mResourceManager Is Nothing Then
                mResourceManager = New ResourceManager
            End If
            Return mResourceManager
        End Get
    End Property
#End Region


#Region "private methods"
    ''' <summary>
    ''' Walks the list backwards so that RemoveAt never shifts an index not yet visited; with three
    ''' groups, removing index 2 leaves 0 and 1 where they were.
    ''' </summary>
    Private Sub RemoveUnneededPeerGroups()
        Dim i As Integer
        Dim sFilter As String
        Dim dView As DataView

        ' Unbinds the combo first so it is not bound to the list while items are removed.
        cboPeerGroups.DataSource = Nothing

        For i = mPeerGroups.Count - 1 To 0 Step -1
            sFilter = "peergroup = '" & CType(mPeerGroups.Item(i), PeerGroup).PeerGroupCode & "'"
            dView = New DataView(mMARCats.DataSet.Tables(0), sFilter, "Cat", DataViewRowState.CurrentRows)
            If dView.Count = 0 Then mPeerGroups.RemoveAt(i)
            dView.Dispose()
        Next

    End Sub

    Private Sub SetUpGridPost()
        dgvInitialMARValues.Columns(dgvCols.PeerGroup).Visible = False
        dgvInitialMARValues.Columns(dgvCols.Cat).Visible = False
        dgvInitialMARValues.Columns(dgvCols.Cnt).Visible = False
    End Sub

    ''' <summary>
    ''' Needs mMARCats already loaded, because RemoveUnneededPeerGroups filters its first table.
    ''' </summary>
    Private Sub LoadPeerGroupCombo()

        Dim trans As New Translator
        mPeerGroups = New PeerGroups

        trans.fromXML(VendorServices().GetPeerGroups, CType(mPeerGroups, DRALENIA.BPDS.BusinessObjectCollection))

        RemoveUnneededPeerGroups()

        If mPeerGroups.Count > 0 Then
            mPeerGroups.Sort("PeerGroupCode", SortDirection.Ascending)
            cboPeerGroups.DataSource = mPeerGroups
            cboPeerGroups.DisplayMember = "Description"
            cboPeerGroups.ValueMember = "PeerGroupCode"
        Else
            ' With no groups left the form closes; Load still carries on, but the empty combo
            ' means no group is selected.
            MsgBox("There are no inital values to set.", MsgBoxStyle.OkOnly, Me.Text)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Serializes the entire dataset to XML for the service. Callers rely on an exception from this
    ''' call to leave Save enabled and, when closing, to keep the form open.
    ''' </summary>
    Private Sub AddMissingMarValues(ByVal ds As dsEBTMARCats)

        Dim sXml As String = ""

        Dim trans As New DataSetTranslator
        trans.toXML(ds, sXml)
        Dim result As String

        result = VendorServices().AddMissingMarValues(sXml)
        trans.CheckForException(result)

    End Sub

    Private Function GetMissingIntialMarCategories() As dsEBTMARCats
        ' The wait cursor set here is restored by the Finally block in Load.
        Me.Cursor = Cursors.WaitCursor
        Dim msgs As String = String.Empty
        Dim result As String
        Dim sr As IO.StringReader

        Dim trans As New DataSetTranslator

        result = VendorServices.GetMissingIntialMarCategories()

        trans.CheckForException(result)

        sr = New IO.StringReader(result)

        Dim ds As New dsEBTMARCats
        ds.ReadXml(sr)

        Return ds

    End Function

#End Region

#Region "form event handlers"
    ''' <summary>
    ''' btnSave.Enabled serves as the unsaved-changes flag. Answering No closes without saving, and
    ''' a failed save sets e.Cancel so the edits are not lost.
    ''' </summary>
    Private Sub frmMARSetInitialValues_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        If btnSave.Enabled Then
            If MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                Try
                    AddMissingMarValues(mMARCats.DataSet)
                    btnSave.Enabled = False
                    MsgBox("Changes saved.", MsgBoxStyle.OkOnly, Me.Text)
                Catch ex As Exception
                    HandleException(ex, Me.Text)
                    e.Cancel = True
                End Try
            End If
        End If

    End Sub
	

	''' <summary>
	''' Order matters: the categories must be loaded before the combo, and bLoading is cleared only
	''' after both.
	''' </summary>
	Private Sub frmMARSetInitialValues_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.VendorList, HelpIntegration.MainExecutableModeEnum.None)
        HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "24900")

        Try
            dgvInitialMARValues.Columns("CurrentMAR").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            btnSave.Enabled = False
            mMARCats = New EBTMARCats(GetMissingIntialMarCategories())
            LoadPeerGroupCombo()
            bLoading = False

            If cboPeerGroups.Items.Count > 0 Then
                cboPeerGroups.SelectedIndex = 0
                ' The handler is called directly so the grid fills even when index 0 was already
                ' selected and setting it raises no event.
                cboPeerGroups_SelectedIndexChanged(Nothing, Nothing)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally

            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Each selection builds a new DataView, sorted by Cat, over the same table. Edits therefore
    ''' land in the shared dataset and survive switching between groups.
    ''' </summary>
    Private Sub cboPeerGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPeerGroups.SelectedIndexChanged
        If bLoading Then Exit Sub

        Try

            If Not mMARCats Is Nothing AndAlso Not mMARCats.DataSet Is Nothing AndAlso Not mMARCats.DataSet.Tables(0) Is Nothing Then
                ' The current cell is cleared before the grid is rebound to the new view.
                dgvInitialMARValues.CurrentCell = Nothing
                Dim sFilter As String = "peergroup = '" & cboPeerGroups.SelectedValue & "'"
                dv = New DataView(mMARCats.DataSet.Tables(0), sFilter, "Cat", DataViewRowState.CurrentRows)
                dgvInitialMARValues.DataSource = dv
                SetUpGridPost()
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Handling the event with an empty body suppresses the grid's default error dialog when a
    ''' typed value cannot be stored.
    ''' </summary>
    Private Sub dgvInitialMARValues_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvInitialMARValues.DataError
    End Sub

	Private Sub dgvInitialMARValues_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvInitialMARValues.CellContentClick
        ' Checks the Save state only while CurrentMAR is editable.
        If Not dgvInitialMARValues.Columns("CurrentMAR").ReadOnly Then
            Try
                SetSaveButtonStatus()
            Catch ex As Exception
                HandleException(ex, Me.Text)
            End Try
        End If
	End Sub

    Private Sub dgvInitialMARValues_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvInitialMARValues.CellEndEdit
        Try
            SetSaveButtonStatus()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

	Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
		Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

	End Sub
	
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            AddMissingMarValues(mMARCats.DataSet)
            btnSave.Enabled = False
            MsgBox("Changes saved.", MsgBoxStyle.OkOnly, Me.Text)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub


	Private Sub dgvInitialMARValues_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvInitialMARValues.CellClick
        ' RowIndex > -1 skips header clicks, so the warning appears only for a data cell in a
        ' read-only CurrentMAR column.
        If e.RowIndex > -1 _
           And dgvInitialMARValues.Columns("CurrentMAR").ReadOnly = True _
           And dgvInitialMARValues.Columns(e.ColumnIndex).Name = "CurrentMAR" Then
            MsgBox(String.Format(ResourceManager.GetString(5109D), "modify", "the Current MAR"), MsgBoxStyle.Exclamation, "Set Initial MAR Values")
        End If
	End Sub
#End Region


    ''' <summary>
    ''' Scans every row of the table, not just the visible group, so a value entered under another
    ''' peer group keeps Save enabled. For CurrentMar values 0, null and 2.5, the first two are
    ''' skipped and the third enables Save. Zero, negatives and nulls never count.
    ''' </summary>
    Private Sub SetSaveButtonStatus()
        Try
            Dim row As dsEBTMARCats.MARCatsRow
            For Each row In mMARCats.DataSet.Tables(0).Rows
                If Not row.IsCurrentMarNull AndAlso row.CurrentMar > 0 Then
                    btnSave.Enabled = True
                    Exit Sub
                End If
            Next
            btnSave.Enabled = False
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
