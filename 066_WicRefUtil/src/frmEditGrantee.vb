' Provides a dialog for renaming a grantee and choosing which agencies are linked to it as grantee
' clinics. On Load, Initialize fetches every agency and every grantee-clinic link from the system
' services and splits the agencies between two list boxes, keeping the IDs of the ones already
' linked as a baseline. The Add and Remove buttons move agencies between the lists, and
' EnableDisableControls keeps the buttons in step with the lists' contents and selections.
' HasChanges and SaveChanges compare the lists and the name text against that baseline. Link
' changes go through separate add and delete service calls, and a rename writes the reply back
' into the caller's grantee DataSet.
Imports WIC.Common
Imports WIC.Utilities
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS.DataAccess

Public Class frmEditGrantee

#Region " Constants and Members "

    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Set by the caller before the form is shown, because Initialize reads it during Load to split
    ''' the agency lists.
    ''' </summary>
    Private mGranteeID As Integer
    Private mGranteeName As String = ""
    Private mAgencyInfo As New AgencyInfo
    Private mGranteeClinics As New GranteeClinics
    ''' <summary>
    ''' Agency IDs linked to this grantee when the form loaded. It is filled only in Initialize, and
    ''' HasChanges and SaveChanges measure every change against it.
    ''' </summary>
    Private mlstAlreadySelected As New List(Of Integer)
    Private mGranteeDataset As dsGrantee
    Private mFormTitle As String

    Public Property GranteeID() As Integer
        Get
            Return mGranteeID
        End Get
        Set(ByVal Value As Integer)
            mGranteeID = Value
        End Set
    End Property
    Public Property GranteeName() As String
        Get
            Return mGranteeName
        End Get
        Set(ByVal Value As String)
            mGranteeName = Value
        End Set
    End Property
    ''' <summary>
    ''' The caller's DataSet of grantees. SaveGrantee's reply is written into this same object after
    ''' a rename, so the caller sees the new name and FLAG.
    ''' </summary>
    Public Property GranteeDataSet() As dsGrantee
        Get
            Return mGranteeDataset
        End Get
        Set(ByVal Value As dsGrantee)
            mGranteeDataset = Value
        End Set
    End Property
    Public Property FormTitle() As String
        Get
            Return mFormTitle
        End Get
        Set(ByVal Value As String)
            mFormTitle = Value
        End Set
    End Property

    Private Const EnterKey As String = "13"
    Private Const FormDescription As String = "Defines Agencies that are organized in the CHB, Tribal organization, CAP"
#End Region

#Region " Private Methods "

    ''' <summary>
    ''' The wait cursor is set before the Try block, and Finally restores it even if loading fails.
    ''' </summary>
    Private Sub Initialize()
        Me.Icon = mResourceManager.GetIcon(4127D)
        txtGranteeName.Text = mGranteeName
        txtGranteeNumber.Text = mGranteeID
        txtGranteeNumber.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Me.Text = FormTitle
        lblInstruction.Text = FormDescription
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WicSecurity, HelpIntegration.MainExecutableModeEnum.None)
        HelpProvider1.SetHelpKeyword(Me, "402800")
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Try
            LoadAgencies()
            LoadGranteeClinics()

            ' An agency linked to another grantee is left out of both lists. One linked to this
            ' grantee goes to the selected list, and any other goes to the available list. For
            ' example, with links G5→A1 and G7→A2 and editing grantee 5, A1 is selected, A2 is
            ' hidden and A3 is available. An agency linked to both G5 and G7 is hidden, because
            ' the exclusion check runs first.
            Dim lstClinicInfo As New List(Of Integer)
            For Each oGranteeClinic As GranteeClinic In mGranteeClinics
                If oGranteeClinic.GranteeID = mGranteeID Then
                    mlstAlreadySelected.Add(oGranteeClinic.AgencyID)
                Else
                    lstClinicInfo.Add(oGranteeClinic.AgencyID)
                End If
            Next
            Dim lstSelectedAgencies As New List(Of Agency)
            For Each oAgency As Agency In mAgencyInfo.Agencies
                If lstClinicInfo.Contains(oAgency.AgencyId) Then
                Else
                    lstSelectedAgencies.Add(oAgency)
                    If mlstAlreadySelected.Contains(oAgency.AgencyId) Then
                        Me.lstSelectedAgencies.Items.Add(oAgency)
                    Else
                        Me.lstAvailableAgencies.Items.Add(oAgency)
                    End If
                End If
            Next
            EnableDisableControls()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub LoadAgencies()
        Dim dataTranslator As DRALENIA.BPDS.DataAccess.Translator
        Try
            Dim strXml As String
            ' The agency set is recreated before filling, so a repeated call does not append to
            ' the previous result. Any failure is rethrown and reported by Initialize's handler.
            mAgencyInfo = New AgencyInfo
            strXml = String.Empty

            strXml = ServiceInstance.SystemServices().GetAgencyInfo()

            dataTranslator = New DRALENIA.BPDS.DataAccess.Translator
            dataTranslator.fromXML(strXml, mAgencyInfo)

        Catch ex As Exception
            Throw ex

        Finally
            dataTranslator = Nothing

        End Try
    End Sub
    Private Sub LoadGranteeClinics()
        Dim dataTranslator As DRALENIA.BPDS.DataAccess.Translator
        Try
            Dim strXml As String
            ' The grantee-clinic set is recreated before it is filled from the service XML.
            mGranteeClinics = New GranteeClinics
            strXml = String.Empty

            strXml = ServiceInstance.SystemServices().GetAllGranteeClinics()

            dataTranslator = New DRALENIA.BPDS.DataAccess.Translator
            dataTranslator.fromXML(strXml, mGranteeClinics)

        Catch ex As Exception
            Throw ex

        Finally
            dataTranslator = Nothing

        End Try
    End Sub
    ''' <summary>
    ''' The Add and Remove buttons are enabled only when their list has items and a selected entry.
    ''' Each button's image is switched with its enabled state.
    ''' </summary>
    Private Sub EnableDisableControls()
        Dim resource As New ResourceManager
        If Me.lstAvailableAgencies.Items.Count = 0 Then
            Me.lstAvailableAgencies.Enabled = False
            Me.btnAdd.Enabled = False
            Me.btnAdd.Image = resource.GetImage(101D)
        Else
            Me.lstAvailableAgencies.Enabled = True
            If Me.lstAvailableAgencies.SelectedIndices.Count = 0 Then
                Me.btnAdd.Enabled = False
                Me.btnAdd.Image = resource.GetImage(101D)
            Else
                Me.btnAdd.Enabled = True
                Me.btnAdd.Image = resource.GetImage(97D)
            End If
        End If

        If Me.lstSelectedAgencies.Items.Count = 0 Then
            Me.lstSelectedAgencies.Enabled = False
            Me.btnRemove.Enabled = False
            Me.btnRemove.Image = resource.GetImage(102D)
        Else
            Me.lstSelectedAgencies.Enabled = True
            If Me.lstSelectedAgencies.SelectedIndices.Count = 0 Then
                Me.btnRemove.Enabled = False
                Me.btnRemove.Image = resource.GetImage(102D)
            Else
                Me.btnRemove.Enabled = True
                Me.btnRemove.Image = resource.GetImage(98D)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Works on a copy, so the caller's DataSet is untouched until ReplaceDataSubSet runs.
    ''' </summary>
    Private Function GetDataSubSet() As dsGrantee
        Dim ds As DataSet = Me.mGranteeDataset.Copy()
        ' The loop runs backwards so that RemoveAt does not shift rows that have not been checked
        ' yet.
        For i As Integer = ds.Tables(0).Rows.Count - 1 To 0 Step -1
            If ds.Tables(0).Rows(i).Item("GranteeID") <> Me.mGranteeID Then
                ds.Tables(0).Rows.RemoveAt(i)
            End If
        Next
        ' Requires at least one row for this grantee; otherwise Rows(0) throws. Only the first
        ' remaining row gets the edited name and the "U" flag.
        ds.Tables(0).Rows(0).Item("Name") = Me.txtGranteeName.Text
        ds.Tables(0).Rows(0).Item("FLAG") = "U"
        Return ds
    End Function
    Private Sub ReplaceDataSubSet(ByVal ds As DataSet)
        Dim k As Integer
        ' If no row matches, k ends one past the last index and the read below throws. The reply
        ' must therefore contain this grantee's row.
        For k = 0 To ds.Tables(0).Rows.Count - 1
            'locate the index of granted changed
            If ds.Tables(0).Rows(k).Item("GranteeID") = Me.mGranteeID Then
                Exit For
            End If
        Next
        ' Copies only Name and FLAG, and only into the first row of the shared DataSet that
        ' matches the grantee.
        For j As Integer = 0 To Me.mGranteeDataset.Tables(0).Rows.Count - 1
            If Me.mGranteeDataset.Tables(0).Rows(j).Item("GranteeID") = Me.mGranteeID Then
                'In inside loop find the matching granted
                Me.mGranteeDataset.Tables(0).Rows(j).Item("Name") = ds.Tables(0).Rows(k).Item("Name")
                Me.mGranteeDataset.Tables(0).Rows(j).Item("FLAG") = ds.Tables(0).Rows(k).Item("FLAG")
                Exit For
            End If
        Next
    End Sub
    Private Function SaveGrantee(ByVal GranteeDataset As dsGrantee) As dsGrantee
        Dim xmlGrantee As String = String.Empty
        Dim dsUpdated As dsGrantee
        Dim dst As New DataSetTranslator
        ' Serialises the DataSet to XML. The service reply is passed to CheckForException before
        ' it is parsed into a new dsGrantee.
        dst.WriteXMLResponse(GranteeDataset, xmlGrantee, "", "")
        Dim strXML As String = ServiceInstance.SystemServices().SaveGrantee(xmlGrantee)
        dst.CheckForException(strXML)
        Dim sr As System.IO.StringReader = New System.IO.StringReader(strXML)
        dsUpdated = New dsGrantee
        dsUpdated.ReadXml(sr)
        Return dsUpdated
    End Function
    ''' <summary>
    ''' Works on character codes. Keys.Back is 8 and 127 is the delete character. Keys.D0 to D9 are
    ''' 48 to 57 and Keys.A to Z are 65 to 90, which are the ASCII codes of '0'–'9' and 'A'–'Z'. So
    ''' "O'Neil-Smith, Jr." passes, while '@' (64) or 'é' (233) returns False.
    ''' </summary>
    Private Shared Function IsGranteeNameValid(ByVal keyAscii As Integer) As Boolean
        Try
            Select Case keyAscii
                Case System.Windows.Forms.Keys.Back, 127
                    Return True
                Case System.Windows.Forms.Keys.Space, Asc("'"), Asc(","), Asc("-"), Asc(".")
                    Return True
            End Select

            If keyAscii >= System.Windows.Forms.Keys.D0 AndAlso keyAscii <= System.Windows.Forms.Keys.D9 Then
                Return True
            End If

            If keyAscii >= System.Windows.Forms.Keys.A AndAlso keyAscii <= System.Windows.Forms.Keys.Z OrElse keyAscii >= Asc("a") AndAlso keyAscii <= Asc("z") Then
                Return True
            End If

            Return False
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Only whether each string is empty matters here. Any previously linked agency now in the
    ''' available list counts as a change, and so does any unlinked agency now in the selected list.
    ''' </summary>
    Private Function HasChanges() As Boolean
        Dim strAdded As String = ""
        Dim strRemoved As String = ""
        Try
            If Not Me.txtGranteeName.Text = mGranteeName Then
                Return True
            End If
            For Each agency As Agency In Me.lstAvailableAgencies.Items
                If mlstAlreadySelected.Contains(agency.AgencyId) Then
                    strAdded = strAdded & If(strAdded = "", "", ",") & "'" & agency.AgencyId & "'"
                End If
            Next
            If Not strAdded = "" Then
                Return True
            End If

            For Each agency As Agency In Me.lstSelectedAgencies.Items
                If Not mlstAlreadySelected.Contains(agency.AgencyId) Then
                    strRemoved = strRemoved & If(strRemoved = "", "", ",") & "'" & agency.AgencyId & "'"
                End If
            Next

            If Not strRemoved = "" Then
                Return True
            End If
            Return False
        Catch ex As Exception
            Throw ex

        End Try
    End Function
    Private Function SaveChanges() As Boolean

        Dim dst As Translator
        Try
            Dim strAdded As String = ""
            Dim strRemoved As String = ""
            ' Builds comma-separated quoted ID lists such as "'3','8'". Previously linked agencies
            ' now in the available list go to DeleteGranteeClinics. Newly selected agencies go to
            ' AddGranteeClinics.
            For Each agency As Agency In Me.lstAvailableAgencies.Items
                If mlstAlreadySelected.Contains(agency.AgencyId) Then
                    strAdded = strAdded & If(strAdded = "", "", ",") & "'" & agency.AgencyId & "'"
                End If
            Next
            For Each agency As Agency In Me.lstSelectedAgencies.Items
                If Not mlstAlreadySelected.Contains(agency.AgencyId) Then
                    strRemoved = strRemoved & If(strRemoved = "", "", ",") & "'" & agency.AgencyId & "'"
                End If
            Next
            Dim strError As String = ""
            If Not strRemoved = "" Then
                ' A non-empty return string is shown to the user, but the save goes on with the
                ' remaining steps.
                strError = ServiceInstance.SystemServices().AddGranteeClinics(mGranteeID.ToString(), strRemoved)
                If Not strError = "" Then
                    MsgBox(strError)
                End If
            End If
            If Not strAdded = "" Then
                strError = ServiceInstance.SystemServices().DeleteGranteeClinics(mGranteeID.ToString(), strAdded)
                If Not strError = "" Then
                    MsgBox(strError)
                End If
            End If
            ' The grantee record is saved only when the name text differs from the value loaded
            ' into the form.
            If Not Me.txtGranteeName.Text = mGranteeName Then
                Dim ds As dsGrantee = GetDataSubSet()
                ReplaceDataSubSet(SaveGrantee(ds))

            End If
            ' Disposing closes the form. The function never sets a return value, so it returns the
            ' default False.
            Me.Dispose()

        Catch ex As Exception
            Throw ex

        Finally
            dst = Nothing

        End Try

    End Function
#End Region

#Region "Event Methods"
    Private Sub frmEditGrantee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Initialize()
    End Sub
    Private Sub lstAvailableAgencies_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstAvailableAgencies.SelectedIndexChanged
        Dim bIsSelfUpdation As Boolean = False
        Try
            EnableDisableControls()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub lstSelectedAgencies_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSelectedAgencies.SelectedIndexChanged
        Dim bIsSelfUpdation As Boolean = False
        Try
            EnableDisableControls()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            ' SelectedItem is Nothing when no row is selected, and then the click does nothing.
            ' After the move, focus goes to Save.
            Dim oAgency As Agency = Me.lstAvailableAgencies.SelectedItem
            If Not oAgency Is Nothing Then
                Me.lstAvailableAgencies.Items.Remove(oAgency)
                Me.lstSelectedAgencies.Items.Add(oAgency)
                EnableDisableControls()
                Me.btnSave.Focus()

            End If
        Catch ex As Exception
            ' Errors here are reported through the parent form's handler, so this cast expects
            ' ParentForm to be that form type.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        End Try
    End Sub
    Private Sub btnRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Try
            Dim oAgency As Agency = Me.lstSelectedAgencies.SelectedItem
            If Not oAgency Is Nothing Then
                Me.lstSelectedAgencies.Items.Remove(oAgency)
                Me.lstAvailableAgencies.Items.Add(oAgency)
                EnableDisableControls()
                Me.btnSave.Focus()

            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            If HasChanges() Then
                Dim sType As String = "Do you want to save your changes?                                     "
                ' MessageBox.Show returns a DialogResult. Its Yes and No have the same numeric
                ' values as MsgBoxResult.Yes and No, so the Select below matches them.
                Dim result As MsgBoxResult = System.Windows.Forms.MessageBox.Show(sType, Me.Text, System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
                Cursor = Cursors.WaitCursor
                Select Case result
                    Case MsgBoxResult.Yes
                        SaveChanges()
                    Case MsgBoxResult.No
                        Me.Dispose()
                End Select
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            SaveChanges()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub txtGranteeName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGranteeName.KeyPress
        Try
            ' Setting Handled to True stops the typed character from reaching the text box. Only
            ' keystrokes pass through this filter.
            e.Handled = Not IsGranteeNameValid(Asc(e.KeyChar))
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

    End Sub

#End Region

End Class
