' Shows the other WIC programs returned by the vendor service in a read-only grid and lets a staff
' member add, edit or delete them. On load, Initialize builds the grid style, fills the shared
' mOtherWicPrograms collection from the service XML, sorts it by name and binds it through
' DisplayData. The add, edit and delete handlers each check the Maintain permission on the
' OthrWicPgmsCrud feature, change mOtherWicPrograms, then call DisplayData again so the grid and
' the Edit and Delete buttons follow the collection. Every button handler sends errors to
' HandleException with the form title.
Option Explicit On 
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Security
Imports WIC.ServiceAgents
Imports WIC.Shared.Security
Imports WIC.Vendor
Imports WIC.Windows.Common


Public Class frmOtherWicPrograms
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Row last picked by Edit or Delete; RemoveOtherWicProgram matches it by reference, so it must
    ''' be the very instance held in mOtherWicPrograms.
    ''' </summary>
    Private mSelectedOtherWicProgram As OtherWicProgram
    ''' <summary>
    ''' Data source of the grid; RemoveOtherWicProgram replaces this object outright, which is why
    ''' DisplayData rebinds rather than just refreshing.
    ''' </summary>
    Private mOtherWicPrograms As New OtherWicPrograms
    Private mResourceManager As New WIC.Common.ResourceManager

    Const FormTitle As String = "Other WIC Programs"
    Const OtherWicProgramColumnHeading As String = "Other WIC Program Name"
    Const OtherWicProgramMappingName As String = "Name"
    Const OtherWicProgramColumnWidth As Integer = 520

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Private methods"

    ''' <summary>
    ''' Initializes the form
    ''' </summary>
    ''' <remarks>Called by the Form Load handler</remarks>
    Private Sub Initialize()
        Me.Icon = mResourceManager.GetIcon(4127D)
        Me.Text = FormTitle
        grpOtherProgram.Text = FormTitle

        Dim lXml As String
        Dim lTranslator As New Translator

        'Set DataGrid Style
        SetDataGridTableStyle()

        'Get all other wic programs
        lXml = ServiceInstance.VendorServices.GetOtherWicPrograms
        ' The existing collection is passed, cast to its base type, so the translator fills this
        ' same instance from the service XML.
        lTranslator.fromXML(lXml, DirectCast(mOtherWicPrograms, BusinessObjectCollection))
        ' Sorted by Name ascending before the first bind, so the grid opens in alphabetical order.
        mOtherWicPrograms.Sort(OtherWicProgramMappingName, SortDirection.Ascending)

        'Populate the grid
        DisplayData()

    End Sub
    ''' <summary>
    ''' Sets the grid table style
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetDataGridTableStyle()
        Dim lTableStyle As New DataGridTableStyle
        ' For a bound collection the grid picks a table style by the list's type name, so this
        ' string has to stay equal to the OtherWicPrograms class name or the style is ignored.
        lTableStyle.MappingName = "OtherWicPrograms"
        lTableStyle.RowHeadersVisible = True
        lTableStyle.ReadOnly = True
        lTableStyle.RowHeadersVisible = False

        ' Single left-aligned column bound to the Name property, the same name used for sorting in
        ' Initialize.
        GuiUtils.AddColumnToTableStyle(lTableStyle, OtherWicProgramMappingName, OtherWicProgramColumnHeading, OtherWicProgramColumnWidth, "", System.Windows.Forms.HorizontalAlignment.Left, False)

        lTableStyle.AllowSorting = True
        lTableStyle.ReadOnly = True

        dgOtherProgram.TableStyles.Add(lTableStyle)
        dgOtherProgram.AllowNavigation = False
    End Sub
    ''' <summary>
    ''' Displays data in the grid
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DisplayData()
        ' Clearing the source and giving the grid a new BindingContext drops the old currency
        ' manager, so a replaced or changed collection is shown fresh instead of through a stale
        ' list and position.
        dgOtherProgram.DataSource = Nothing
        dgOtherProgram.BindingContext = New BindingContext
        dgOtherProgram.DataSource = mOtherWicPrograms
        dgOtherProgram.Refresh()
        ' An empty list disables Edit and Delete; otherwise the first row is selected so
        ' CurrentCell points at a real item for those handlers.
        If mOtherWicPrograms.Count > 0 Then
            dgOtherProgram.Select(0)
            btnDelete.Enabled = True
            btnEdit.Enabled = True
        Else
            btnDelete.Enabled = False
            btnEdit.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Remove a other wic program from the collection
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RemoveOtherWicProgram()
        Dim lOtherWicProgramClass As OtherWicPrograms
        Dim lOtherWicProgram As OtherWicProgram

        lOtherWicProgramClass = New OtherWicPrograms
        ' Copies every item except the one that is the same instance as mSelectedOtherWicProgram;
        ' an equal-valued but different object would be kept.
        For Each lOtherWicProgram In mOtherWicPrograms
            If lOtherWicProgram Is mSelectedOtherWicProgram = False Then
                lOtherWicProgramClass.Add(lOtherWicProgram)
            End If
        Next
        mOtherWicPrograms = Nothing
        mOtherWicPrograms = lOtherWicProgramClass
    End Sub

#End Region

#Region "Form Events"
    Private Sub frmOtherWicPrograms_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor

        ' The help file is looked up in a help folder beside the application's base directory, one
        ' level up.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "..\help\" + "RefUtil.chm"

        Try
            dgOtherProgram.BindingContext = New BindingContext
            Initialize()

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#Region "Botton Click Events"

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try

            Me.Dispose()

        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim lXml As String
            Dim lTranslator As Translator
            Dim lRuleCollection As Rules

            Try

                ' Without the permission, resource message 5109 is shown with the verb and item
                ' name filled in, and nothing else happens.
                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Maintain, FeatureTypeEnum.OthrWicPgmsCrud) Then

                    If dgOtherProgram.VisibleRowCount > 0 Then
                        lTranslator = New Translator
                        lXml = String.Empty
                        lTranslator.toXML(mOtherWicPrograms(dgOtherProgram.CurrentCell.RowNumber), lXml)

                        If (MsgBox(mResourceManager.GetString(10379D), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes) Then


                            lXml = ""
                            ' The collection is indexed by the grid's current row number, so grid
                            ' rows and collection positions must line up.
                            mSelectedOtherWicProgram = mOtherWicPrograms(dgOtherProgram.CurrentCell.RowNumber)
                            lTranslator.toXML(mSelectedOtherWicProgram, lXml)
                            ' The service reply is the outcome: an empty string means the delete
                            ' succeeded, any other text describes the failure.
                            lXml = ServiceInstance.VendorServices().DeleteOtherWicProgram(lXml)

                            ' Only a successful delete removes the item locally and rebinds; on
                            ' failure the list is left as it was.
                            If lXml = "" Then
                                RemoveOtherWicProgram()
                                DisplayData()
                            ElseIf lXml.IndexOf("FK_OTHWICPGMSRV_OTHWICPGM") >= 0 Then
                                'BR.70 - other wic program can not be deleted while the other wic program is linked to one or more vendor for other program served
                                lRuleCollection = New Rules
                                lRuleCollection.Add(New DRALENIA.BPDS.Rule(Rule.LevelTypeEnum.ERROR, mSelectedOtherWicProgram.Name & " cannot be deleted because it is linked to Vendors for other programs served.", "", ""))
                                If lRuleCollection.Count > 0 Then
                                    Throw New DRALENIA.BPDS.FormVerificationException(lRuleCollection)
                                End If
                            Else
                                Throw New Exception(lXml)
                            End If

                        End If  '(MsgBox

                    End If
                Else
                    MsgBox(ResourceManager.GetString(5109D, "delete", "Other WIC Program"), MsgBoxStyle.Exclamation, Me.Text)

                End If

            Catch ex As Exception
                HandleException(ex, Me.Text)

            End Try

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim lDialog As frmUpdateOtherWicPrograms

            Try

                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Maintain, FeatureTypeEnum.OthrWicPgmsCrud) Then

                    lDialog = New frmUpdateOtherWicPrograms
                    Using lDialog
                    lDialog.FormMode = FormModeTypeEnum.Add
                    If lDialog.ShowDialog = DialogResult.OK Then
                        ' The new item is appended, not sorted in: with A and C listed, adding B
                        ' shows A, C, B until the form is reloaded.
                        mOtherWicPrograms.Add(lDialog.SelectedOtherWicProgram)
                        DisplayData()
                    End If
                    End Using
                Else
                    MsgBox(ResourceManager.GetString(5109D, "add", "Other WIC Program"), MsgBoxStyle.Exclamation, Me.Text)

                End If
            Catch ex As Exception
                HandleException(ex, Me.Text)
            End Try

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim lDialog As frmUpdateOtherWicPrograms
            Dim lRowNumber As Integer

            Try

                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Maintain, FeatureTypeEnum.OthrWicPgmsCrud) Then

                    If dgOtherProgram.VisibleRowCount > 0 Then
                        mSelectedOtherWicProgram = mOtherWicPrograms(dgOtherProgram.CurrentCell.RowNumber)
                        ' Saved because DisplayData selects row 0; the edited row is reselected
                        ' with it afterwards.
                        lRowNumber = CInt(dgOtherProgram.CurrentCell.RowNumber)
                        lDialog = New frmUpdateOtherWicPrograms
                        Using lDialog
                        lDialog.FormMode = FormModeTypeEnum.Edit
                        lDialog.SelectedOtherWicProgram = mSelectedOtherWicProgram
                        If lDialog.ShowDialog = DialogResult.OK Then
                            ' The slot is overwritten with whatever object the dialog returns, so
                            ' the list holds the dialog's instance from here on.
                            mOtherWicPrograms(dgOtherProgram.CurrentCell.RowNumber) = lDialog.SelectedOtherWicProgram
                            lDialog.Dispose()
                            DisplayData()
                            dgOtherProgram.Select(lRowNumber)
                        End If
                        End Using

                    End If
                Else
                    MsgBox(ResourceManager.GetString(5109D, "edit", "Other WIC Program"), MsgBoxStyle.Exclamation, Me.Text)
                End If

            Catch ex As Exception
                HandleException(ex, Me.Text)
            End Try

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region


#End Region

End Class
