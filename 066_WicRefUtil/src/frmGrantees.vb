#Region "Imports"

Imports System.IO
Imports WIC.Common
Imports WIC.Utilities
Imports DRALENIA.BPDS.Windows.Forms

#End Region

''' <summary>
''' Lists the grantees by name and lets staff add, rename or re-assign (through frmEditGrantee) and
''' delete them. Every change is sent to SaveGrantee as grantee rows flagged I (insert), U (update)
''' or D (delete); the service answers with all grantees, which replace the list.
''' </summary>
Public Class frmGrantees
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Constructor"

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region "Declarations"

    Private mGrantees As dsGrantee
    Private mResourceManager As New ResourceManager
    Private mFormTitle As String = "Grantees"

    Private Const FlagInsert As String = "I"
    Private Const FlagDelete As String = "D"
    Private Const GranteeNameLength As Integer = 50

#End Region

#Region "Properties"

    ''' <summary>
    ''' Window title; the caller adds the state's name for grantees.
    ''' </summary>
    Public Property FormTitle() As String
        Get
            Return mFormTitle
        End Get
        Set(ByVal Value As String)
            mFormTitle = Value
        End Set
    End Property

#End Region

#Region "Form Event Procedures"

    Private Sub frmGrantees_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\RefUtil.chm"
        Try
            dgGrantees.BindingContext = New BindingContext()
            Text = mFormTitle
            Me.Icon = mResourceManager.GetIcon(4127D)
            SetDataGridTableStyle()
            mGrantees = GetGrantees()
            DisplayData(0)
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Control Event Procedures"

    ''' <summary>
    ''' Asks for the new grantee's name, saves it and opens it in frmEditGrantee so its agencies
    ''' can be chosen.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            Dim name As String = InputBox("Name of the new grantee:", Me.Text).Trim
            If name.Length = 0 Then Exit Sub
            If name.Length > GranteeNameLength Then name = name.Substring(0, GranteeNameLength)
            For Each row As dsGrantee.GranteeRow In mGrantees.Grantee.Rows
                If String.Compare(row.NAME.Trim, name, True) = 0 Then
                    Throw New DRALENIA.BPDS.FormVerificationException(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10375D).Replace("{Control Label}", name))
                End If
            Next

            Cursor = Cursors.WaitCursor
            Dim known As New List(Of Integer)
            For Each row As dsGrantee.GranteeRow In mGrantees.Grantee.Rows
                known.Add(row.GranteeID)
            Next

            Dim changes As New dsGrantee
            Dim newRow As dsGrantee.GranteeRow = changes.Grantee.NewGranteeRow
            newRow.GranteeID = 0
            newRow.NAME = name
            newRow.FLAG = FlagInsert
            changes.Grantee.AddGranteeRow(newRow)
            mGrantees = SaveGrantee(changes)

            ' The saved grantee is the one the reply adds to the list.
            Dim index As Integer = 0
            Dim added As dsGrantee.GranteeRow = Nothing
            For Each row As DataRowView In mGrantees.Grantee.DefaultView
                If Not known.Contains(CType(row.Row, dsGrantee.GranteeRow).GranteeID) Then
                    added = CType(row.Row, dsGrantee.GranteeRow)
                    Exit For
                End If
                index += 1
            Next
            DisplayData(index)
            Cursor = Cursors.Default
            If Not added Is Nothing Then
                EditGrantee(added)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try
            If dgGrantees.VisibleRowCount > 0 Then
                EditGrantee(SelectedGrantee())
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Cursor = Cursors.WaitCursor
        Try
            If dgGrantees.VisibleRowCount > 0 Then
                ' DefaultButton2 makes No the default answer, so pressing Enter does not delete.
                If MsgBox(mResourceManager.GetString(10379D), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                    Dim grantee As dsGrantee.GranteeRow = SelectedGrantee()
                    Dim changes As New dsGrantee
                    changes.Grantee.ImportRow(grantee)
                    changes.Grantee(0).FLAG = FlagDelete
                    mGrantees = SaveGrantee(changes)
                    DisplayData(0)
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub dgGrantees_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgGrantees.DoubleClick
        If dgGrantees.RowWasClicked Then btnEdit.PerformClick()
    End Sub

#End Region

#Region "Private Methods"

    Private Sub SetDataGridTableStyle()
        Dim aGridTableStyle As New System.Windows.Forms.DataGridTableStyle()

        ' The mapping name must match the bound table's name, or the grid ignores this style.
        aGridTableStyle.MappingName = "Grantee"
        aGridTableStyle.RowHeadersVisible = False
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aGridTableStyle, "GranteeID", "Number", 70, "", HorizontalAlignment.Right, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(aGridTableStyle, "NAME", "Name", 290, "", HorizontalAlignment.Left, False)
        aGridTableStyle.AllowSorting = False
        aGridTableStyle.ReadOnly = True

        dgGrantees.TableStyles.Add(aGridTableStyle)
        dgGrantees.AllowNavigation = False
    End Sub

    ''' <summary>
    ''' Binds the grantees by name and selects the given row when there is one.
    ''' </summary>
    Private Sub DisplayData(ByVal rowNumber As Integer)
        mGrantees.Grantee.DefaultView.Sort = "NAME ASC"
        dgGrantees.DataSource = Nothing
        dgGrantees.DataSource = mGrantees.Grantee
        dgGrantees.Refresh()
        Dim count As Integer = mGrantees.Grantee.DefaultView.Count
        If count > 0 Then
            dgGrantees.Select(Math.Min(rowNumber, count - 1))
        End If
        btnEdit.Enabled = count > 0
        btnDelete.Enabled = count > 0
    End Sub

    ''' <summary>
    ''' The grantee of the grid's current row; the grid shows the table's sorted view.
    ''' </summary>
    Private Function SelectedGrantee() As dsGrantee.GranteeRow
        Return CType(mGrantees.Grantee.DefaultView(dgGrantees.CurrentCell.RowNumber).Row, dsGrantee.GranteeRow)
    End Function

    ''' <summary>
    ''' Opens the grantee in frmEditGrantee, which saves its name and agencies and writes the new
    ''' name back into the list.
    ''' </summary>
    Private Sub EditGrantee(ByVal grantee As dsGrantee.GranteeRow)
        Dim rowNumber As Integer = 0
        If dgGrantees.VisibleRowCount > 0 Then rowNumber = dgGrantees.CurrentCell.RowNumber
        Dim dialog As New frmEditGrantee
        dialog.GranteeID = grantee.GranteeID
        dialog.GranteeName = grantee.NAME
        dialog.GranteeDataSet = mGrantees
        dialog.FormTitle = mFormTitle
        dialog.ShowDialog()
        If Not dialog.IsDisposed Then dialog.Dispose()
        DisplayData(rowNumber)
    End Sub

    Private Shared Function GetGrantees() As dsGrantee
        Dim xml As String = WIC.ServiceAgents.ServiceInstance.SystemServices().GetGrantee()
        Dim dsTranslator As New DataSetTranslator
        dsTranslator.CheckForException(xml)
        Dim grantees As New dsGrantee
        grantees.ReadXml(New StringReader(xml))
        Return grantees
    End Function

    ''' <summary>
    ''' Sends the flagged rows; the reply holds every grantee as saved.
    ''' </summary>
    Private Shared Function SaveGrantee(ByVal changes As dsGrantee) As dsGrantee
        Dim xml As String = String.Empty
        Dim dsTranslator As New DataSetTranslator
        dsTranslator.WriteXMLResponse(changes, xml, "", "")
        xml = WIC.ServiceAgents.ServiceInstance.SystemServices().SaveGrantee(xml)
        dsTranslator.CheckForException(xml)
        Dim grantees As New dsGrantee
        grantees.ReadXml(New StringReader(xml))
        Return grantees
    End Function

#End Region

End Class
