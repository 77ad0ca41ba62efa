Option Explicit On

Imports WIC.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.ServiceAgents
Imports WIC.Utilities
Imports WIC.Windows.Common
Imports WIC.Shared.Security

''' <summary>
''' Maintenance screen for the county, legal municipality and local municipality tree. Data is
''' loaded once into mCountyInfo; adds and deletes update that object and the matching tree node in
''' place, and the tree is not reloaded afterwards.
''' </summary>
Public Class frmCounties
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

#Region " Module Level Variables "
    Private mResourceManager As ResourceManager
    ''' <summary>
    ''' Holds the three flat collections of counties, legal municipalities and local municipalities.
    ''' The tree is built from them, and nodes find their records by key.
    ''' </summary>
    Private mCountyInfo As CountyInfo

    ''' <summary>
    ''' Collects the message for a failed delete; it is cleared at the start of each delete.
    ''' </summary>
    Private mBrokenRules As New Rules
    'window title
    Private Const WindowTitle As String = "County/Legal Municipality/Local Municipality"
    'Tag values
    Private Const CountyRef As String = "COUNTY"
    Private Const LegalRef As String = "LEGALM"
    Private Const LocalRef As String = "LOCALM"
    ''' <summary>
    ''' Tag of the single root node, which has no record.
    ''' </summary>
    Private Const ParentNodeTag As String = "P"
    'Root Node Name
    Private Const RootNodeCaption As String = "(All Counties)"
#End Region

#Region " Event Handlers "

    Private Sub frmCounties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' The help file is looked up one directory above the application's base directory.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"
        Try
            mResourceManager = New ResourceManager()

            Me.Text = WindowTitle

            Call LoadIcons()

            Call LoadCounties()

        Catch exp As Exception

            HandleException(exp, Me.Text)
        Finally
            ' The cursor is reset in Finally so it returns to normal even when loading fails.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' The button is also the form's Accept and Cancel button, so Enter and Esc reach here
            ' as well.
            Me.Dispose()
        Catch exp As Exception
            HandleException(exp, Me.Text)
        End Try
    End Sub

    Private Sub tvCounty_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvCounty.AfterSelect
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Every selection change rebuilds the details panel and button states from the
            ' selected node.
            Call SetValuesToControls()

        Catch exp As Exception
            HandleException(exp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Add, Edit and Delete each require MaintainTables access on the Counties feature.
            ' Without it, a message is built from resource 5109 with the action word and the
            ' window title.
            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.MaintainTables, WIC.Security.FeatureTypeEnum.Counties) Then
                'call the delete method to delete the object
                DeleteCountyInfo()
            Else
                'if the security level is below maintain level display the error message
                MsgBox(ResourceManager.GetString(5109D, "delete", WindowTitle), MsgBoxStyle.Exclamation, Me.Text)

            End If
        Catch exp As Exception
            HandleException(exp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.MaintainTables, WIC.Security.FeatureTypeEnum.Counties) Then
                'call the add method to add the object
                AddCountyInfo()
                'popultae the data
                Call SetValuesToControls()
            Else
                'if the security level is below maintain level display the error message
                MsgBox(ResourceManager.GetString(5109D, "add", WindowTitle), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch exp As Exception
            HandleException(exp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.MaintainTables, WIC.Security.FeatureTypeEnum.Counties) Then
                'get the selected node type
                Dim mSelectedNode As ExtendedTreeNode
                mSelectedNode = CType(tvCounty.SelectedNode, ExtendedTreeNode)
                'assign the type to a vaiable
                Dim nodeType As String = CStr(tvCounty.SelectedNode.Tag)
                ' Only the county, legal and local tags open a dialog. The root tag falls through
                ' to the panel refresh.
                If Not nodeType Is Nothing Then
                    'if the type is county show the froUpdatecounty
                    If nodeType.ToString = CountyRef Then
                        Dim frmCounty As New frmUpdateCounty()
                        'mode set to edit
                        frmCounty.FormMode = FormModeTypeEnum.Edit
                        Dim filters As New Filters
                        'Adding search criteria for CountyCode
                        filters.Add(New Filter("CountyCode", OperatorType.Equal, mSelectedNode.SelectedValue1), ComparerType.[And])
                        'store the  County collection into ABagOfCounties
                        Dim oCounty As Counties = mCountyInfo.Counties.Search(filters)
                        ' Item(0) is the record matching the node's county code. When the dialog
                        ' returns OK, the node text is rebuilt from SelectedCounty.
                        frmCounty.SelectedCounty = oCounty.Item(0)
                        If frmCounty.ShowDialog() = DialogResult.OK Then
                            With frmCounty
                                tvCounty.SelectedNode.Tag = CountyRef
                                tvCounty.SelectedNode.Text = BuildCountyName(.SelectedCounty)
                            End With
                        End If
                        frmCounty.Dispose()

                        'if the type is legalmunicipality disaply the updatelegalmunicipality
                    ElseIf nodeType.ToString = LegalRef Then
                        Dim mSelectedLegalNode As ExtendedTreeNode = CType(tvCounty.SelectedNode, ExtendedTreeNode)
                        Dim frmLegalMunicipality As New frmUpdateLegalMunicipality
                        'set mode to edit
                        frmLegalMunicipality.FormMode = FormModeTypeEnum.Edit
                        frmLegalMunicipality.Counties = mCountyInfo.Counties
                        Dim filters As New Filters
                        'Adding search criteria for legalmunicipality id
                        filters.Add(New Filter("LegalMunicipalityId", OperatorType.Equal, mSelectedLegalNode.SelectedValue2), ComparerType.[And])
                        'Get the  legalMunicipality into ABagOfLegalMunicipality
                        Dim oLegalMunicipalities As LegalMunicipalities = mCountyInfo.LegalMunicipalities.Search(filters)
                        frmLegalMunicipality.SelectedLegalMunicipality = oLegalMunicipalities.Item(0)
                        If frmLegalMunicipality.ShowDialog() = DialogResult.OK Then
                            Dim newTreeNode As New TreeNode
                            With frmLegalMunicipality
                                mSelectedLegalNode.Text = BuildLegalMunicipalityName(.SelectedLegalMunicipality)
                            End With
                        End If
                        frmLegalMunicipality.Dispose()


                        'if the type is localmunicipality disaply the updatelocalmunicipality
                    ElseIf nodeType.ToString = LocalRef Then
                        Dim mSelectedLocalNode As ExtendedTreeNode = CType(tvCounty.SelectedNode, ExtendedTreeNode)
                        Dim frmLocalMunicipality As New frmUpdateLocalMunicipality
                        'set the mode to edit
                        frmLocalMunicipality.FormMode = FormModeTypeEnum.Edit
                        frmLocalMunicipality.Counties = mCountyInfo.Counties
                        Dim filters As New Filters
                        'Adding search criteria for localmunicipality
                        filters.Add(New Filter("LocalMunicipalityId", OperatorType.Equal, mSelectedLocalNode.SelectedValue3), ComparerType.[And])
                        'Get the  LocalMunicipality into ABagOfLocalMunicipality
                        Dim oLocalMunicipalities As LocalMunicipalities = mCountyInfo.LocalMunicipalities.Search(filters)
                        frmLocalMunicipality.SelectedLocalMunicipality = oLocalMunicipalities.Item(0)
                        If frmLocalMunicipality.ShowDialog() = DialogResult.OK Then
                            With frmLocalMunicipality
                                mSelectedLocalNode.Text = BuildLocalMunicipalityName(.SelectedLocalMunicipality)
                                mSelectedLocalNode.Tag = LocalRef
                            End With
                        End If
                        frmLocalMunicipality.Dispose()
                    End If
                End If
                'populate the data back into the controls
                Call SetValuesToControls()

            Else
                MsgBox(ResourceManager.GetString(5109D, "edit", WindowTitle), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch exp As Exception
            HandleException(exp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub tbOperations_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbOperations.ButtonClick
        ' The cases follow the order of buttons in tbOperations: 0 Add, 1 Delete, 2 separator, 3
        ' Expand All, 4 Collapse All. Reordering the toolbar buttons changes which action runs.
        Select Case tbOperations.Buttons.IndexOf(e.Button)
            Case 0
                'add toolbar icon
                btnAdd_Click(sender, e)
            Case 1
                'delete toolbar icon
                btnDelete_Click(sender, e)
            Case 3
                'expand all toolbar icon
                tvCounty.ExpandAll()
                tvCounty.SelectedNode = tvCounty.Nodes(0)
                btnEdit.Enabled = False
                btnDelete.Enabled = False

            Case 4
                'collpase all toolbar icon
                tvCounty.CollapseAll()
                tvCounty.SelectedNode = tvCounty.Nodes(0)
                ' The root is expanded again after collapsing so the county list stays visible.
                tvCounty.Nodes(0).Expand()
        End Select
        ' This resets the details panel and buttons the same way SetValuesToControls does for the
        ' root, so the screen ends blank with only Add enabled, whichever node was selected
        ' before.
        If tbOperations.Buttons.IndexOf(e.Button) = 3 Or tbOperations.Buttons.IndexOf(e.Button) = 4 Then
            lblHealthCountyID.Text = ""
            lblHealthCountyIDVal.Text = ""
            lblHealthCountyIDVal.Text = ""
            lblCountyName.Text = ""
            lblCountyNameVal.Text = ""
            lblFipsCode.Text = ""
            lblFipsCodeVal.Text = ""
            lblStateCode.Text = ""
            lblStateCodeVal.Text = ""

            lblAltitude.Visible = False
            lblAltitudeVal.Visible = False

            btnAdd.Enabled = True
            btnEdit.Enabled = False
            btnDelete.Enabled = False
            tbbAdd.Enabled = True
            tbbDelete.Enabled = False

        End If
    End Sub
    Private Sub miClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.Dispose()
        Catch exp As Exception
            HandleException(exp, Me.Text)
        End Try
    End Sub

#End Region

#Region " Private Methods "
    ''' <summary>
    ''' This function loads all the icons
    ''' need for this screen.
    ''' </summary>
    Private Sub LoadIcons()
        Try
            'assign the icon for the form
            Me.Icon = mResourceManager.GetIcon(4127D)

            'add icons to the image list
            With ilOperations
                .Images.Add(mResourceManager.GetImage(80D))
                .Images.Add(mResourceManager.GetImage(81D))
                .Images.Add(mResourceManager.GetImage(8D))
                .Images.Add(mResourceManager.GetImage(18D))
            End With

            'assign images to the corresponding toolbar button
            'through their index in the image list
            tbOperations.ImageList = ilOperations
            ' These indexes match the order of the Images.Add calls above; adding or reordering
            ' images shifts them.
            tbbAdd.ImageIndex = 0
            tbbDelete.ImageIndex = 1
            tbbExpandAll.ImageIndex = 2
            tbbCollapseAll.ImageIndex = 3

        Catch exp As Exception
            Throw (exp)
        End Try
    End Sub

    ''' <summary>
    ''' This function builds the treeview structure by 
    ''' adding parent and child to the tree (County/legalmunicipality
    '''  /localmunicipality)
    ''' </summary>
    Private Sub DisplayData()

        Try
            Dim mLegalMunicipalities As LegalMunicipalities
            Dim mLocalMunicipalities As LocalMunicipalities
            Dim mCounty As County
            Dim mLegalMunicipality As LegalMunicipality
            Dim mLocalMunicipality As LocalMunicipality
            Dim searchFilters As Filters
            Dim mRootNode As ExtendedTreeNode
            Dim mCountyNode As ExtendedTreeNode
            Dim mLegalMunicipalityNode As ExtendedTreeNode
            Dim mLocalMunicipalityNode As ExtendedTreeNode

            'Get  CountyInfo Object
            Dim mCountyTreeInfo As CountyInfo = mCountyInfo
            'Add root node
            mRootNode = New ExtendedTreeNode
            mRootNode.Text = RootNodeCaption
            mRootNode.Tag = ParentNodeTag
            ' The root is always Nodes(0), and AddCountyInfo and the toolbar rely on that
            ' position. Nodes are added without clearing the tree, so this runs once, from Load.
            tvCounty.Nodes.Add(mRootNode)

            'Fill Treeview starting with county collection then legalmunicipality the local municipality collection
            For Each mCounty In CType(mCountyTreeInfo.Counties, ArrayList)
                mCountyNode = New ExtendedTreeNode
                'Add county node to tree
                mCountyNode.Text = BuildCountyName(mCounty)
                ' SelectedValue1 is the county code on every level, SelectedValue2 is the legal
                ' municipality id on legal and local nodes, and SelectedValue3 is the local id on
                ' local nodes only. Edit, delete and the details panel look records up by these
                ' keys.
                mCountyNode.SelectedValue1 = mCounty.CountyCode
                mCountyNode.Tag = CountyRef
                mRootNode.Nodes.Add(mCountyNode)

                'Fill Treeview with legalmunicipality which match counties in county collection
                mLegalMunicipalities = New LegalMunicipalities
                searchFilters = New Filters
                searchFilters.Add(New Filter("CountyCode", OperatorType.Equal, mCounty.CountyCode), ComparerType.[And])
                mLegalMunicipalities = CType(mCountyTreeInfo.LegalMunicipalities.Search(searchFilters), LegalMunicipalities)
                ' Sorting is skipped for an empty result. Children appear in ascending id order,
                ' while nodes added later by AddCountyInfo are appended at the end.
                If mLegalMunicipalities.Count > 0 Then
                    mLegalMunicipalities.Sort("LegalMunicipalityId", SortDirection.Ascending)
                End If
                'Add legalmunicipality node to tree.
                For Each mLegalMunicipality In CType(mLegalMunicipalities, ArrayList)

                    mLegalMunicipalityNode = New ExtendedTreeNode
                    mLegalMunicipalityNode.Text = BuildLegalMunicipalityName(mLegalMunicipality)
                    mLegalMunicipalityNode.SelectedValue1 = mCounty.CountyCode
                    mLegalMunicipalityNode.SelectedValue2 = mLegalMunicipality.LegalMunicipalityId
                    mLegalMunicipalityNode.Tag = LegalRef
                    mCountyNode.Nodes.Add(mLegalMunicipalityNode)


                    'Fill Treeview with localmunicipality which match legalmunicipality id in legalmunicipality collection
                    mLocalMunicipalities = New LocalMunicipalities
                    searchFilters = New Filters
                    searchFilters.Add(New Filter("LegalMunicipalityId", OperatorType.Equal, mLegalMunicipality.LegalMunicipalityId), ComparerType.[And])
                    mLocalMunicipalities = CType(mCountyTreeInfo.LocalMunicipalities.Search(searchFilters), LocalMunicipalities)
                    If mLocalMunicipalities.Count > 0 Then
                        mLocalMunicipalities.Sort("LocalMunicipalityId", SortDirection.Ascending)
                    End If
                    'Add locamunicipality node to tree.
                    For Each mLocalMunicipality In CType(mLocalMunicipalities, ArrayList)
                        mLocalMunicipalityNode = New ExtendedTreeNode
                        mLocalMunicipalityNode.Text = BuildLocalMunicipalityName(mLocalMunicipality)
                        mLocalMunicipalityNode.SelectedValue1 = mCounty.CountyCode
                        ' This value is taken from the local record itself; it equals the loop's
                        ' legal municipality id because of the search filter above.
                        mLocalMunicipalityNode.SelectedValue2 = mLocalMunicipality.LegalMunicipalityId
                        mLocalMunicipalityNode.SelectedValue3 = mLocalMunicipality.LocalMunicipalityId
                        mLocalMunicipalityNode.Tag = LocalRef
                        mLegalMunicipalityNode.Nodes.Add(mLocalMunicipalityNode)

                    Next mLocalMunicipality
                Next mLegalMunicipality
            Next mCounty
            'select the node and expand.
            tvCounty.SelectedNode = mRootNode
            tvCounty.SelectedNode.Expand()
            ' Only the local alias is cleared; mCountyInfo keeps the data for later lookups.
            mCountyTreeInfo = Nothing
        Catch exp As Exception
            Throw exp
        End Try
    End Sub
    ''' <summary>
    ''' This function loads the counties/legalmunicipality/localmunicipality xml into mCountyInfo bag,
    '''  to display in screen
    ''' </summary>
    Private Sub LoadCounties()
        Dim mXmlString As String
        'convert xml to object
        Dim mTranslator As Translator
        Try
            ' A new, empty CountyInfo is made before the service call. If the call or the
            ' translation fails, the exception goes to the Load handler and no nodes are added.
            mCountyInfo = New CountyInfo()
            'Call webservice   
            mXmlString = ServiceInstance.SystemServices.GetCountyInfo
            'Call webservice convert the xml to object
            mTranslator = New Translator
            mTranslator.fromXML(mXmlString, mCountyInfo)
            'Display the Object
            Call DisplayData()


        Catch exp As Exception
            Throw exp
        Finally
            mTranslator = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' This function is invoked to add county information either legalmunicipality or localmunicipality based on 
    ''' tree level selected
    ''' </summary>
    Private Sub AddCountyInfo()

        Dim mNodeTypeRelationship As String
        Dim mSelectedNode As ExtendedTreeNode

        ' The selected node's type decides what is added. The root adds a county, a county adds a
        ' legal municipality, and a legal municipality adds a local one; a local node falls
        ' through with nothing done.
        Try
            'Get the current tree node type(county/ legalmunicipality/ localmunicipality/ root
            mNodeTypeRelationship = CType(tvCounty.SelectedNode.Tag, String)

            'If root is selected add a county
            If mNodeTypeRelationship.ToString <> ParentNodeTag Then

                'if selected node is county show updatelegalmunicipality
                If mNodeTypeRelationship.ToString = CountyRef Then
                    ' The new legal municipality is given the selected county's code, so it is
                    ' created under that county.
                    Dim objGeneralLegalMunicipality As New LegalMunicipality
                    Dim frmLegalMunicipality As New frmUpdateLegalMunicipality
                    mSelectedNode = CType(tvCounty.SelectedNode, ExtendedTreeNode)
                    'Setting the selected fields
                    objGeneralLegalMunicipality.CountyCode = mSelectedNode.SelectedValue1
                    frmLegalMunicipality.FormMode = FormModeTypeEnum.Add
                    frmLegalMunicipality.Counties = mCountyInfo.Counties
                    frmLegalMunicipality.SelectedLegalMunicipality = objGeneralLegalMunicipality
                    If frmLegalMunicipality.ShowDialog() = DialogResult.OK Then
                        ' add to collection
                        mCountyInfo.LegalMunicipalities.Add(frmLegalMunicipality.SelectedLegalMunicipality)
                        ' Each new node gets the same Tag and SelectedValue keys that DisplayData
                        ' would give it; without them, edit, delete and the details panel cannot
                        ' find its record.
                        Dim newNode As New ExtendedTreeNode
                        'add to tree
                        With frmLegalMunicipality
                            newNode.Text = BuildLegalMunicipalityName(.SelectedLegalMunicipality)
                            newNode.SelectedValue1 = mSelectedNode.SelectedValue1
                            newNode.SelectedValue2 = .SelectedLegalMunicipality.LegalMunicipalityId
                        End With

                        newNode.Tag = LegalRef
                        tvCounty.SelectedNode = mSelectedNode
                        tvCounty.SelectedNode.Nodes.Add(newNode)

                    End If

                    frmLegalMunicipality.Dispose()

                    'if selected node is legalmunicipality show localmunicipality
                ElseIf mNodeTypeRelationship.ToString = LegalRef Then
                    Dim mSelectedLegalNode As ExtendedTreeNode
                    Dim objGeneralLocalMunicipality As New LocalMunicipality
                    Dim frmLocalMunicipality As New frmUpdateLocalMunicipality
                    'get selected node
                    mSelectedLegalNode = CType(tvCounty.SelectedNode, ExtendedTreeNode)

                    frmLocalMunicipality.FormMode = FormModeTypeEnum.Add
                    frmLocalMunicipality.Counties = mCountyInfo.Counties
                    'Setting the selected fields
                    objGeneralLocalMunicipality.LegalMunicipalityId = mSelectedLegalNode.SelectedValue2
                    objGeneralLocalMunicipality.CountyCode = mSelectedLegalNode.SelectedValue1

                    ' The new local municipality carries the selected node's legal id and county
                    ' code.
                    frmLocalMunicipality.SelectedLocalMunicipality = objGeneralLocalMunicipality
                    If frmLocalMunicipality.ShowDialog() = DialogResult.OK Then
                        mCountyInfo.LocalMunicipalities.Add(frmLocalMunicipality.SelectedLocalMunicipality)
                        ' Keys are set as in DisplayData: county code, legal id, then local id.
                        Dim newNode As New ExtendedTreeNode
                        'add to tree
                        With frmLocalMunicipality
                            newNode.Text = BuildLocalMunicipalityName(.SelectedLocalMunicipality)
                            newNode.Tag = LocalRef
                            newNode.SelectedValue1 = mSelectedLegalNode.SelectedValue1
                            newNode.SelectedValue2 = mSelectedLegalNode.SelectedValue2
                            newNode.SelectedValue3 = .SelectedLocalMunicipality.LocalMunicipalityId
                        End With
                        tvCounty.SelectedNode = mSelectedLegalNode
                        tvCounty.SelectedNode.Nodes.Add(newNode)
                    End If
                    frmLocalMunicipality.Dispose()
                End If
            Else
                'if none of them selected show updatecounty
                Dim objCounty As New frmUpdateCounty()
                'mode set to add
                objCounty.FormMode = FormModeTypeEnum.Add

                If objCounty.ShowDialog() = DialogResult.OK Then
                    'add screen object to main bag
                    mCountyInfo.Counties.Add(objCounty.SelectedCounty)

                    ' New counties go to the end of the root's children, after the loaded ones.
                    Dim newNode As New ExtendedTreeNode
                    With objCounty
                        newNode.Text = BuildCountyName(.SelectedCounty)

                        newNode.Tag = CountyRef
                        newNode.SelectedValue1 = .SelectedCounty.CountyCode
                        'add to tree
                        tvCounty.Nodes(0).Nodes.Add(newNode)
                    End With
                    objCounty.Dispose()
                Else
                    objCounty.Dispose()
                End If
            End If
        Catch exp As Exception
            Throw exp
        End Try


    End Sub

    ''' <summary>
    ''' This function deletes county/legalmunicipality/localmunicipality based upon the 
    ''' selected tree node tag
    ''' </summary>
    Private Sub DeleteCountyInfo()

        'Delete collection of broken rules
        mBrokenRules.Clear()
        Dim oFilters As Filters
        Dim oTranslator As Translator

        Try
            'get the selected tree node
            Dim mSelectedNodeType As String = CType(tvCounty.SelectedNode.Tag, String)
            ' Each branch below asks for confirmation first. DefaultButton2 makes No the default,
            ' so pressing Enter does not delete.
            Dim mSelectedNode As ExtendedTreeNode = CType(tvCounty.SelectedNode, ExtendedTreeNode)
            'Based on selected select tree mode
            If Not mSelectedNodeType Is Nothing Then
                'if type is county 
                If mSelectedNodeType.ToString = CountyRef Then
                    'Passing  the name in the msgbox to delete to the user
                    If MsgBox(mResourceManager.GetString(5084D) & " " _
                            & tvCounty.SelectedNode.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + _
                              MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Yes Then
                        ' Search criteria for CountyCode 
                        oFilters = New Filters
                        'create the filter for search
                        oFilters.Add(New Filter("CountyCode", OperatorType.Equal, mSelectedNode.SelectedValue1), ComparerType.[And])
                        'Search method retrieves the BO matching the CountyCode
                        Dim delCounty As Counties = mCountyInfo.Counties.Search(oFilters)
                        ' Unlike the municipality branches, a county is sent for deletion without
                        ' counting its siblings.
                        oTranslator = New Translator
                        Dim oXML As String = String.Empty
                        'convert the BO to xml to call the webservice
                        oTranslator.toXML(delCounty.Item(0), oXML)
                        'If the return value from the webservice is empty then remove
                        'the county from the collection
                        Dim mReturn As String = ServiceInstance.SystemServices.DeleteCounty(oXML)
                        ' The service returns an empty string on success. Only then are the
                        ' collection entry and the tree node removed, so mCountyInfo and the tree
                        ' change only for deletes the service accepted. Any other return adds a
                        ' fixed resource message, and the returned text itself is not shown.
                        If mReturn = "" Then
                            'Remove the item matching the countycode from the collection
                            mCountyInfo.Counties.Remove(delCounty.Item(0))
                            tvCounty.SelectedNode.Remove()
                        Else
                            'If the webservice returns an error message then
                            'add it to the collection of brokenrules
                            mResourceManager = New ResourceManager()
                            mBrokenRules.Add(Rule.LevelTypeEnum.Object, mResourceManager.GetString(10380D), "", "")
                        End If

                    End If
                    'If selected node type is legalmunicipality
                ElseIf mSelectedNodeType.ToString = LegalRef Then
                    'Passing  the name in the msgbox to delete to the user
                    If MsgBox(mResourceManager.GetString(5084D) & " " _
                         & tvCounty.SelectedNode.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + _
                           MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Yes Then
                        ' Adding search criteria for CountyCode 
                        oFilters = New Filters
                        'create the filter for search
                        oFilters.Add(New Filter("CountyCode", OperatorType.Equal, mSelectedNode.SelectedValue1), ComparerType.[And])
                        'retrieve the legalmunicipality matching the countycode
                        Dim oGeneralLegalMunicipalities As New LegalMunicipalities
                        ' legal municipalities data is populated here from mCountyInfo.LegalMunicipalities
                        oGeneralLegalMunicipalities = mCountyInfo.LegalMunicipalities.Search(oFilters)
                        'If number of legal municipalities = 1 then
                        If oGeneralLegalMunicipalities.Count = 1 Then
                            ' This is reached when the county has exactly one legal municipality,
                            ' which must be the selected one, so the last child of a county is
                            ' kept. With two under a county either may be deleted, and the other
                            ' then stays.
                            Dim legalMunicipalitiesErrMsg As New System.Text.StringBuilder
                            legalMunicipalitiesErrMsg.Append("Record ")
                            legalMunicipalitiesErrMsg.Append(BuildLegalMunicipalityName(oGeneralLegalMunicipalities.Item(0)))
                            legalMunicipalitiesErrMsg.Append(" cannot be deleted.")
                            MsgBox(legalMunicipalitiesErrMsg.ToString, MsgBoxStyle.Information, Me.Text)
                        Else
                            ' Adding search criteria for LegalMunicipalityId 
                            oFilters = New Filters
                            'create the filter for search
                            oFilters.Add(New Filter("LegalMunicipalityId", OperatorType.Equal, mSelectedNode.SelectedValue2), ComparerType.[And])
                            'get the legalmunicipality from the collection matching the legalmunicipalityid
                            Dim delLegalM As LegalMunicipalities = mCountyInfo.LegalMunicipalities.Search(oFilters)
                            oTranslator = New Translator
                            Dim oXML As String = String.Empty
                            'convert the BO to xml to call the webservice
                            oTranslator.toXml(delLegalM.Item(0), oXML)
                            'delete the legalmunicipality by calling the deletelegalmunicimpality webservice
                            Dim mReturn As String = ServiceInstance.SystemServices.DeleteLegalMunicipality(oXML)
                            If mReturn = "" Then
                                'if no error remove it from the collection
                                mCountyInfo.LegalMunicipalities.Remove(delLegalM.Item(0))
                                tvCounty.SelectedNode.Remove()
                            Else
                                'if error then create an error message and add it 
                                'added it to the brokenrules
                                mResourceManager = New ResourceManager()
                                mBrokenRules.Add(Rule.LevelTypeEnum.Object, mResourceManager.GetString(10380D), "", "")
                            End If
                        End If

                    End If
                    'If selected node type is localmunicipality
                ElseIf mSelectedNodeType.ToString = LocalRef Then
                    'Passing  the name in the msgbox to delete to the user
                    If MsgBox(mResourceManager.GetString(5084D) & " " _
                            & tvCounty.SelectedNode.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + _
                              MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Yes Then
                        ' Adding search criteria for LegalMunicipalityId 
                        oFilters = New Filters
                        'create the filter for search
                        oFilters.Add(New Filter("LegalMunicipalityId", OperatorType.Equal, mSelectedNode.SelectedValue2), ComparerType.[And])
                        'retrieve the localmunicipality   matching the legalmunicipalityid
                        Dim oGeneralLocalMunicipalities As New LocalMunicipalities
                        ' local municipalities data is populated here from mCountyInfo.LocalMunicipalities
                        oGeneralLocalMunicipalities = mCountyInfo.LocalMunicipalities.Search(oFilters)

                        'if  number of localmunicipalities = 1 create an error message
                        If oGeneralLocalMunicipalities.Count = 1 Then
                            ' Local municipalities are counted by the parent LegalMunicipalityId
                            ' in SelectedValue2. The last local under a legal municipality is
                            ' kept, the same way as above.
                            Dim localMunicipalitiesErrMsg As New System.Text.StringBuilder
                            localMunicipalitiesErrMsg.Append("Record ")
                            localMunicipalitiesErrMsg.Append(BuildLocalMunicipalityName(oGeneralLocalMunicipalities.Item(0)))
                            localMunicipalitiesErrMsg.Append(" cannot be deleted.")
                            MsgBox(localMunicipalitiesErrMsg.ToString, MsgBoxStyle.Information, Me.Text)
                        Else
                            ' Adding search criteria for LocalMunicipalityId 
                            oFilters = New Filters
                            'create the filter for search
                            oFilters.Add(New Filter("LocalMunicipalityId", OperatorType.Equal, lblHealthCountyIDVal.Text), ComparerType.[And])
                            'get the localmunicipality from the collection matching the localmunicipalityid
                            Dim delLocalM As LocalMunicipalities = mCountyInfo.LocalMunicipalities.Search(oFilters)
                            oTranslator = New Translator
                            Dim oXML As String = ""
                            'convert the BO to xml to call the webservice
                            oTranslator.toXml(delLocalM.Item(0), oXML)
                            'delete the localmunicipality by calling the deletelocalmunicimpality webservice
                            Dim mReturn As String = ServiceInstance.SystemServices.DeleteLocalMunicipality(oXML)
                            If mReturn = "" Then
                                'if no error remove it from the collection
                                mCountyInfo.LocalMunicipalities.Remove(delLocalM.Item(0))
                                tvCounty.SelectedNode.Remove()
                            Else
                                'if error then create an error message and add it 
                                'added it to the brokenrules
                                mResourceManager = New ResourceManager()
                                mBrokenRules.Add(Rule.LevelTypeEnum.Object, mResourceManager.GetString(10380D), "", "")
                            End If

                        End If

                    End If

                End If

            End If
            'If the brokenroles collection has more items then throw an exception
            'Form verification would throw the message in the collection
            If mBrokenRules.Count > 0 Then
                ' This is thrown after all branches so the failure reaches HandleException in the
                ' calling click handler. mBrokenRules is cleared at the start of each call, so
                ' earlier failures are not repeated.
                Throw New FormVerificationException(mBrokenRules)
            End If

        Catch exp As Exception
            Throw exp
        Finally
            oTranslator = Nothing
            oFilters = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' This function fills the screen controlls with the data for the passed
    ''' object
    ''' </summary>
    Private Sub SetValuesToControls()
        Try
            'filter which would come in use to retrieve the data based on
            'search criteria and the corresponding tree node
            Dim oFilters As New Filters

            'find the selected node type
            Dim mSelectedNodeType As String = CStr(tvCounty.SelectedNode.Tag)
            Dim mSelectedNode As ExtendedTreeNode = CType(tvCounty.SelectedNode, ExtendedTreeNode)
            ' The root node has no record behind it. The Else branch clears the panel and leaves
            ' only Add enabled, which creates a county.
            If mSelectedNodeType.ToString <> ParentNodeTag Then
                btnEdit.Enabled = True
                btnDelete.Enabled = True
                tbbDelete.Enabled = True

                'Get the county of the selected node
                oFilters.Add(New Filter("CountyCode", OperatorType.Equal, mSelectedNode.SelectedValue1), ComparerType.[And])
                ' Every non-root node carries its county code in SelectedValue1, so the county is
                ' looked up at all three levels. Indexing (0) fails if the code is not in
                ' Counties.
                Dim oCounty As County = CType(mCountyInfo.Counties.Search(oFilters)(0), County)

                ' The same four label pairs are reused at every level and only their captions
                ' change. lblHealthCountyIDVal therefore holds the county code, the legal id or
                ' the local id, depending on the node type.
                If mSelectedNodeType.ToString = CountyRef Then

                    lblHealthCountyID.Text = "County CD"
                    lblHealthCountyIDVal.Text = oCounty.CountyCode
                    lblCountyName.Text = "Name"
                    lblCountyNameVal.Text = oCounty.Name
                    lblFipsCode.Text = "FIPS Code"
                    lblFipsCodeVal.Text = oCounty.FipsCode
                    lblStateCode.Text = "STATECD"
                    lblStateCodeVal.Text = oCounty.StateCode

                    lblAltitude.Visible = False
                    lblAltitudeVal.Visible = False

                    btnAdd.Enabled = True
                    tbbAdd.Enabled = True
                ElseIf mSelectedNodeType.ToString = LegalRef Then
                    'if selected node type is legacl municipality
                    'populate the corresponding child data
                    oFilters = New Filters
                    'create the filter for search
                    oFilters.Add(New Filter("LegalMunicipalityId", OperatorType.Equal, mSelectedNode.SelectedValue2), ComparerType.[And])
                    Dim oLegalMunicipality As LegalMunicipality = CType(mCountyInfo.LegalMunicipalities.Search(oFilters)(0), LegalMunicipality)

                    lblHealthCountyID.Text = "Legal Municipality ID"
                    lblHealthCountyIDVal.Text = oLegalMunicipality.LegalMunicipalityId
                    lblCountyName.Text = "Health County ID"
                    lblCountyNameVal.Text = BuildCountyName(oCounty)
                    lblFipsCode.Text = "Name"
                    lblFipsCodeVal.Text = oLegalMunicipality.Name
                    lblStateCode.Text = "Municipality FIPS Code"
                    lblStateCodeVal.Text = oLegalMunicipality.MunicipalityFipscode
                    'Altitude is shown only for a legalmunicipality
                    lblAltitude.Visible = True
                    lblAltitude.Text = "Altitude"
                    lblAltitudeVal.Visible = True
                    lblAltitudeVal.Text = GetAltitudeDescription(oLegalMunicipality.AltitudeId)

                    btnAdd.Enabled = True
                    tbbAdd.Enabled = True
                ElseIf mSelectedNodeType.ToString = LocalRef Then
                    'if selected node type is local municipality
                    'populate the corresponding child data
                    oFilters = New Filters
                    'create the filter for search
                    oFilters.Add(New Filter("LocalMunicipalityId", OperatorType.Equal, mSelectedNode.SelectedValue3), ComparerType.[And])
                    Dim oLocalMunicipality As LocalMunicipality = CType(mCountyInfo.LocalMunicipalities.Search(oFilters)(0), LocalMunicipality)

                    lblHealthCountyID.Text = "Local Municipality ID"
                    lblHealthCountyIDVal.Text = oLocalMunicipality.LocalMunicipalityId
                    lblCountyName.Text = "Legal Municipality ID"
                    lblCountyNameVal.Text = oLocalMunicipality.LegalMunicipalityId
                    lblFipsCode.Text = "Health County ID"
                    lblFipsCodeVal.Text = BuildCountyName(oCounty)
                    lblStateCode.Text = "Name"
                    lblStateCodeVal.Text = oLocalMunicipality.Name
                    'Altitude is shown only for a legalmunicipality
                    lblAltitude.Visible = False
                    lblAltitudeVal.Visible = False
                    ' Local municipalities are the lowest level, so Add is turned off here;
                    ' AddCountyInfo has no branch for a local node.
                    btnAdd.Enabled = False
                    tbbAdd.Enabled = False
                End If


            Else

                lblHealthCountyID.Text = ""
                lblHealthCountyIDVal.Text = ""
                lblHealthCountyIDVal.Text = ""
                lblCountyName.Text = ""
                lblCountyNameVal.Text = ""
                lblFipsCode.Text = ""
                lblFipsCodeVal.Text = ""
                lblStateCode.Text = ""
                lblStateCodeVal.Text = ""

                lblAltitude.Visible = False
                lblAltitudeVal.Visible = False

                btnAdd.Enabled = True
                btnEdit.Enabled = False
                btnDelete.Enabled = False
                tbbAdd.Enabled = True
                tbbDelete.Enabled = False
            End If
        Catch exp As Exception
            Throw exp
        End Try
    End Sub
    ''' <summary>
    ''' This function builds the county name
    ''' </summary>
    ''' <param name="county"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function BuildCountyName(ByVal county As County) As String
        ' Tree text is the name followed by the code in parentheses, with no space: name "Elm" and
        ' code "12" give "Elm(12)". The details panel also uses this format for the parent county.
        Dim sb As New System.Text.StringBuilder
        With sb
            .Append(county.Name)
            .Append("(")
            .Append(county.CountyCode)
            .Append(")")
        End With
        BuildCountyName = sb.ToString
    End Function

    ''' <summary>
    ''' This function builds the legalmunicipality name
    ''' </summary>
    ''' <param name="legalMunicipality"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function BuildLegalMunicipalityName(ByVal legalMunicipality As LegalMunicipality) As String
        Dim sb As New System.Text.StringBuilder
        With sb
            .Append(legalMunicipality.Name)
            .Append("(")
            .Append(legalMunicipality.LegalMunicipalityId)
            .Append(")")
        End With
        BuildLegalMunicipalityName = sb.ToString
    End Function

    ''' <summary>
    ''' This function builds the localmunicipality name
    ''' </summary>
    ''' <param name="localMunicipality"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function BuildLocalMunicipalityName(ByVal localMunicipality As LocalMunicipality) As String
        Dim sb As New System.Text.StringBuilder
        With sb
            .Append(localMunicipality.Name)
            .Append("(")
            .Append(localMunicipality.LocalMunicipalityId)
            .Append(")")
        End With
        BuildLocalMunicipalityName = sb.ToString
    End Function

    ''' <summary>
    ''' This function returns altitude description based on altiude id.
    ''' </summary>
    ''' <param name="AltitudeId"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetAltitudeDescription(ByVal AltitudeId As String) As String
        'List to store dictionary list values
        Dim mAltitudeList As New WIC.LocalCache.DictionaryListItems
        Try
            'get values from dictionaryList object where category id is 93
            mAltitudeList = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.LegalMunicipalityAltitude, False, False)
            ' The list is searched by ExternalID. When no entry matches, Nothing is returned and
            ' the altitude label shows blank.
            For Each oAltitudeItem As WIC.LocalCache.DictionaryListItem In mAltitudeList
                'return description the passed external id matches the externalid
                'in the collection. This description would be displayed in the 
                'altitude label
                If AltitudeId = oAltitudeItem.ExternalID Then
                    Return oAltitudeItem.Description
                End If
            Next
            Return Nothing

        Catch exp As Exception
            Throw exp
        Finally
            mAltitudeList = Nothing
        End Try
    End Function

#End Region

End Class
