' Shows the education topics in a read-only grid and lets users with update permission add, edit
' and delete them. Load sets a fresh BindingContext and then runs Initialize, which builds the
' grid's table style before DisplayData fetches the topics as XML from the participant service,
' translates them into mEducationTopics, fills in type and method descriptions from the local
' dictionary and binds the grid. Add and Edit open frmUpdateEducationTopic modally and, on OK,
' change the shared collection, re-sort it by topic code and rebind. Delete asks the service
' whether the topic is in use, confirms with the user, then calls the delete service. Every
' handler shows a wait cursor, restores it in Finally and routes exceptions through
' HandleException.
Imports WIC.Common

Public Class frmEducationTopics

#Region "--- Member variables ---"

	Private mSelectedEducationTopic As WIC.Participant.EducationTopic
    ''' <summary>
    ''' Shared by the grid binding and all three button handlers. Edit and delete index it by the
    ''' grid's current row number, so grid rows are assumed to be in collection order.
    ''' </summary>
    Private mEducationTopics As New WIC.Participant.EducationTopics
    ''' <summary>
    ''' Supplies the form icon and message text. The delete failure path replaces it with a new
    ''' instance before reading the message.
    ''' </summary>
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Collects validation failures for the delete handler. It is cleared at the start of each
    ''' delete click, and any rule left at the end is thrown as a FormVerificationException.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules

#End Region

#Region "--- Class constants ---"
    Private Const FormTitle As String = "Education Topics"
    ''' <summary>
    ''' A DataGridTableStyle only applies when its MappingName matches the list name of the bound
    ''' source, so this must agree with what mEducationTopics reports.
    ''' </summary>
    Private Const TableName As String = "EducationTopics"
    Private Const TopicCodeColumnHeading As String = "Topic CD"
    ''' <summary>
    ''' The mapping names are EducationTopic property names. TopicCode is also the sort key used
    ''' after add and edit.
    ''' </summary>
    Private Const TopicCodeMappingName As String = "TopicCode"
    Private Const TopicCodeColumnWidth As Integer = 75
    Private Const ContactMethodColumnHeading As String = "Contact Method"
    Private Const ContactMethodMappingName As String = "MethodDescription"
    Private Const ContactMethodColumnWidth As Integer = 100
    Private Const ContactTypeColumnHeading As String = "Contact Type"
    Private Const ContactTypeMappingName As String = "TypeDescription"
    Private Const ContactTypeColumnWidth As Integer = 200
    Private Const InitiallySelectedColumnHeading As String = "Initially Selected"
    Private Const InitiallySelectedMappingName As String = "IsInitiallySelected"
    Private Const InitiallySelectedColumnWidth As Integer = 100
    Private Const WicCategoryColumnHeading As String = "WIC Category"
    Private Const WicCategoryMappingName As String = "WicStatus"
    Private Const WicCategoryColumnWidth As Integer = 100
    Private Const ActiveColumnHeading As String = "Active"
    Private Const ActiveMappingName As String = "IsActive"
    Private Const ActiveColumnWidth As Integer = 50
    Private Const DescriptionColumnHeading As String = "Description"
    Private Const DescriptionMappingName As String = "Description"
    Private Const DescriptionColumnWidth As Integer = 350
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Loads the topic list from the service and binds it. It replaces the grid's data source, so
    ''' it runs after SetDataGridTableStyle has registered the columns.
    ''' </summary>
    Private Sub DisplayData()
        Dim education_topics_xml As String
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        ' The service returns the whole topic list as one XML string, which the translator fills
        ' into the existing collection.
        education_topics_xml = WIC.ServiceAgents.ServiceInstance.ParticipantServices.GetEducationTopics()

        ' get the education_topics object from the xml
        translator.fromXML(education_topics_xml, mEducationTopics)

        ' The service data carries only type and method codes. The Contact Type and Contact Method
        ' columns map to these description properties, so they are looked up here for each topic
        ' before binding.
        For Each education_topic As WIC.Participant.EducationTopic In mEducationTopics

            ' get the type and method descriptions from the code
            education_topic.TypeDescription = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.EducationTopicType, education_topic.TypeCode, False)
            education_topic.MethodDescription = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.EducationMethodType, education_topic.MethodCode, False)

        Next

        ' Binding happens after the descriptions are set, so the grid shows them on first display.
        dgEducationTopics.DataSource = mEducationTopics
        dgEducationTopics.Refresh()
        dgEducationTopics.Select(0)

    End Sub

    ''' <summary>
    ''' The order matters: the table style must be in place before DisplayData binds the collection,
    ''' or the grid would use default columns.
    ''' </summary>
    Private Sub Initialize()

        Text = FormTitle

        'Sets the icon for this form.
        Me.Icon = mResourceManager.GetIcon(ResourceManager.Icons.AddUpdate)
        Call SetDataGridTableStyle()
        DisplayData()

    End Sub

    ''' <summary>
    ''' Columns appear in the order they are added here, not in the order of the constants: Topic
    ''' CD, Contact Method, Contact Type, Description, Initially Selected, WIC Category, Active.
    ''' RowHeadersVisible is set twice, and the later False is the value that holds.
    ''' </summary>
    Private Sub SetDataGridTableStyle()
        Dim ts As New DataGridTableStyle

        ts.MappingName = TableName
        ts.RowHeadersVisible = True
        ts.ReadOnly = True
        ts.RowHeadersVisible = False

        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(ts, TopicCodeMappingName, _
            TopicCodeColumnHeading, TopicCodeColumnWidth, "", System.Windows.Forms.HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(ts, ContactMethodMappingName, _
            ContactMethodColumnHeading, ContactMethodColumnWidth, "", System.Windows.Forms.HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(ts, ContactTypeMappingName, _
            ContactTypeColumnHeading, ContactTypeColumnWidth, "", System.Windows.Forms.HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(ts, DescriptionMappingName, _
            DescriptionColumnHeading, DescriptionColumnWidth, "", System.Windows.Forms.HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddCheckboxColumnToTableStyle(ts, InitiallySelectedMappingName, _
            InitiallySelectedColumnHeading, InitiallySelectedColumnWidth, True)
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(ts, WicCategoryMappingName, _
            WicCategoryColumnHeading, WicCategoryColumnWidth, "", System.Windows.Forms.HorizontalAlignment.Left, False)
        WIC.Windows.Common.GuiUtils.AddCheckboxColumnToTableStyle(ts, ActiveMappingName, _
                ActiveColumnHeading, ActiveColumnWidth, True)
        '
        ' enable sorting
        ts.AllowSorting = True

        ' set readonly 
        ts.ReadOnly = True

        ' The style is added only after all its columns exist, so the grid picks up the complete
        ' layout.
        dgEducationTopics.TableStyles.Add(ts)

        ' Turning off navigation keeps the grid on the topic list instead of showing links to
        ' child relations.
        dgEducationTopics.AllowNavigation = False

    End Sub

    ''' <summary>
    ''' Runs once when the form loads. Setup failures, including the service call inside Initialize,
    ''' are reported through HandleException rather than escaping the Load event.
    ''' </summary>
    Private Sub frmEducationTopics_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Cursor = Cursors.WaitCursor

        'Set up help file
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\" & "RefUtil.chm"

        Try

            ' set the binding context first: this prevents a 
            ' binding context from being shared among the DataGrids
            dgEducationTopics.BindingContext = New BindingContext
            Initialize()

        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnAddEducationTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEducationTopic.Click

        Cursor = Cursors.WaitCursor


        Try
            ' Adding, editing and deleting all require the same UPDATE access to the
            ' education-topics feature. Without it, the user only gets a no-permission message
            ' naming the action.
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.UPDATE, Wic.Security.FeatureTypeEnum.ADD_UPDATE_EDUCATION_TOPICS_REFUTIL) Then
                Dim form As New frmUpdateEducationTopic

                form.FormMode = Wic.Windows.Common.FormModeTypeEnum.Add

                ' The collection is changed only when the dialog returns OK. Cancel leaves the
                ' grid as it was.
                If form.ShowDialog = DialogResult.OK Then

                    '* add the new topic to the collection
                    mEducationTopics.Add(form.EducationTopic)

                    '* refresh grid
                    dgEducationTopics.DataSource = Nothing
                    ' Clearing the data source before sorting and rebinding makes the grid pick up
                    ' both the new row and the new order.
                    mEducationTopics.Sort(TopicCodeMappingName, DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                    dgEducationTopics.DataSource = mEducationTopics
                    dgEducationTopics.Refresh()
                    'select first row in the datagrid
                    dgEducationTopics.Select(0)

                End If
                ' Dispose is called whether or not the dialog returned OK, but not when an
                ' exception skips this line.
                form.Dispose()
            Else
                MsgBox(ResourceManager.GetString(ResourceManager.ErrorCodes.NO_PERMISSION, "add", "Education Topic"), MsgBoxStyle.Exclamation, Text)
            End If
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' Does nothing when the grid has no visible rows, and shows no message in that case.
    ''' </summary>
    Private Sub btnEditEducationTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditEducationTopic.Click

        Cursor = Cursors.WaitCursor

        Try
            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.UPDATE, Wic.Security.FeatureTypeEnum.ADD_UPDATE_EDUCATION_TOPICS_REFUTIL) Then
                Dim form As frmUpdateEducationTopic
                Dim educationTopic As WIC.Participant.EducationTopic
                Dim rowIndex As Integer

                ' if there is at least 1 record
                If dgEducationTopics.VisibleRowCount > 0 Then

                    ' The row number is captured before the dialog opens so it can be reselected
                    ' after the re-sort.
                    educationTopic = mEducationTopics(dgEducationTopics.CurrentCell.RowNumber)
                    rowIndex = dgEducationTopics.CurrentCell.RowNumber

                    ' show the add/update form in edit mode
                    form = New frmUpdateEducationTopic

                    form.FormMode = Wic.Windows.Common.FormModeTypeEnum.Update
                    '* display selected education_topic
                    form.EducationTopic = educationTopic


                    If form.ShowDialog = DialogResult.OK Then

                        '* replace the topic in the collection
                        mEducationTopics(dgEducationTopics.CurrentCell.RowNumber) = form.EducationTopic
                        '* refresh grid
                        dgEducationTopics.DataSource = Nothing
                        ' Re-sorting by topic code means an edited code can move the topic. For
                        ' example, if the topic at row 3 is given a code that sorts first,
                        ' Select(rowIndex) still selects row 3, which now holds a different topic.
                        mEducationTopics.Sort(TopicCodeMappingName, DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                        dgEducationTopics.DataSource = mEducationTopics
                        dgEducationTopics.Refresh()
                        'select the previously selected row in the datagrid
                        dgEducationTopics.Select(rowIndex)

                    End If
                    form.Dispose()

                End If
            Else
                MsgBox(ResourceManager.GetString(ResourceManager.ErrorCodes.NO_PERMISSION, "edit", "Education Topic"), MsgBoxStyle.Exclamation, Text)
            End If
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Deletion takes two service round trips. The selected topic is serialized and checked for
    ''' use; only if it is not in use and the user confirms is it serialized again and sent to the
    ''' delete service.
    ''' </summary>
    Private Sub btnDeleteEducationTopic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteEducationTopic.Click

        Cursor = Cursors.WaitCursor
        ' Cleared before the Try so that rules from an earlier click cannot trigger the exception
        ' at the end of this one.
        mBrokenRules.Clear()
        Try

            If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(Wic.Security.AccessLevelTypeEnum.UPDATE, Wic.Security.FeatureTypeEnum.ADD_UPDATE_EDUCATION_TOPICS_REFUTIL) Then

                Dim education_topic_xml As String
                Dim translator As DRALENIA.BPDS.DataAccess.Translator
                Dim error_code As String
                Dim inUse As Boolean

                'Check the code is not in use
                If dgEducationTopics.VisibleRowCount > 0 Then
                    translator = New DRALENIA.BPDS.DataAccess.Translator
                    education_topic_xml = String.Empty

                    ' toXML writes into education_topic_xml, and that same variable then receives
                    ' the service's reply, which is translated into the inUse Boolean.
                    translator.toXML(mEducationTopics(dgEducationTopics.CurrentCell.RowNumber), education_topic_xml)

                    'check whether the education topic is in use
                    education_topic_xml = WIC.ServiceAgents.ServiceInstance.ParticipantServices().IsEducationTopicInUse(education_topic_xml)

                    'Convert the xml to an object
                    translator.fromXML(education_topic_xml, inUse)

                    'If the education topic is in use tell the user and do not delete it
                    If inUse Then
                        ' A topic in use is never sent for deletion; the user only sees this
                        ' message.
                        MsgBox(mResourceManager.GetString(ResourceManager.ErrorCodes.EDUCATION_TOPIC_DELETE_NOT_ALLOWED), MsgBoxStyle.OkOnly, Text)
                    Else
                        'Ask the user if they are sure they want to delete
                        If MsgBox(mResourceManager.GetString(ResourceManager.ErrorCodes.DELETE_CONFIRMATION_CONFIRM_DELETE), _
                            MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Text) = MsgBoxResult.Yes Then

                            'delete the education topic
                            education_topic_xml = ""
                            ' The variable still holds the in-use reply, so it is reset and the
                            ' current row is serialized again for the delete call.
                            translator.toXML(mEducationTopics(dgEducationTopics.CurrentCell.RowNumber), education_topic_xml)
                            ' An empty error code means the delete succeeded. Any other value is
                            ' treated as the topic having been deleted or modified elsewhere.
                            error_code = WIC.ServiceAgents.ServiceInstance.ParticipantServices().DeleteEducationTopic(education_topic_xml)

                            ' On success only the local row is removed, so the grid is not
                            ' reloaded from the service.
                            If error_code = "" Then

                                ' remove the education topic from the collection
                                mEducationTopics.RemoveAt(dgEducationTopics.CurrentCell.RowNumber)

                                '* refresh grid
                                dgEducationTopics.DataSource = Nothing
                                ' A new BindingContext discards the old position tracking for the
                                ' longer list before the shortened collection is rebound.
                                dgEducationTopics.BindingContext = New BindingContext
                                dgEducationTopics.DataSource = mEducationTopics
                                'Select the first row in the datagrid
                                dgEducationTopics.Select(0)

                            Else
                                'Display a concurrency error 
                                mResourceManager = New WIC.Common.ResourceManager
                                ' The failure is recorded as a high-priority broken rule instead
                                ' of being shown directly, and the check below turns it into an
                                ' exception.
                                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.HighPriority, _
                                                 mResourceManager.GetString(ResourceManager.ErrorCodes.EDUCATION_TOPIC_DELETED_OR_MODIFIED), "", "")
                            End If
                        End If
                    End If
                End If

                ' if there were broken rules then display them and exit
                If mBrokenRules.Count > 0 Then
                    ' The thrown exception is caught below and shown through HandleException, so
                    ' broken rules reach the user the same way as other errors.
                    Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)

                End If
            Else
                MsgBox(ResourceManager.GetString(ResourceManager.ErrorCodes.NO_PERMISSION, "delete", "Education Topic"), MsgBoxStyle.Exclamation, Text)
            End If
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

End Class
