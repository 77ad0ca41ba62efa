' Indexes a scanned document file against a participant and, optionally, other members of the same
' household. On load, the form fetches the other household members when the business rule allows
' multi-member assignment, and fills the document type combo. OK validates the input and builds
' one MemberImage from the file's bytes. It saves that image for the primary participant, then
' again for each member chosen through Select..., and deletes the file after all saves succeed.
' Callers must set StateWicId and FileName before showing the form, because Load reads the id and
' OK reads the file.
Option Explicit On

Imports System.Drawing.Printing
Imports System.Web
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common

Public Class frmScannedDocumentInformation
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Class Variables"

    Private mFileName As String
    Private mStateWicId As String
    Private mMemberImage As WIC.Participant.MemberImage
    ''' <summary>
    ''' Starts empty and grows across Select... clicks; SaveAdditionalImageMembers saves one copy of
    ''' the image per entry.
    ''' </summary>
    Private mHouseholdImageAssignItems As New WIC.Participant.HouseHoldMemberItems
    ''' <summary>
    ''' Filled only when multi-member assignment is allowed; picker rows map back to it by index.
    ''' </summary>
    Private mHouseholdMemberItems As WIC.Participant.HouseHoldMemberItems
    ''' <summary>
    ''' Each saved extra member is appended with a leading separator, so members A then B give ", A,
    ''' B".
    ''' </summary>
    Private mAdditionalIds As String
#End Region

#Region " Public Properties"

    ''' <summary>
    ''' btnOK_Click replaces the field with a new object, and its Finally resets it to Nothing, so
    ''' this returns Nothing after an OK attempt; the private save methods all work through it.
    ''' </summary>
    Property MemberImage() As WIC.Participant.MemberImage
        Get
            Return mMemberImage
        End Get
        Set(ByVal Value As WIC.Participant.MemberImage)
            mMemberImage = Value
        End Set
    End Property

    WriteOnly Property FileName() As String
        Set(ByVal Value As String)
            mFileName = Value
        End Set
    End Property

    WriteOnly Property StateWicId() As String
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

#End Region

#Region "Button Methods"

    Private Sub btnAssignSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssignSelect.Click
        Dim frmFolder As New ParticipantFolder.frmScanAssignToMembers
        Try
            Cursor = Cursors.WaitCursor
            'Update listview control.
            frmFolder.LoadHouseholdMembers(mHouseholdMemberItems)
            Cursor = Cursors.Default
            If frmFolder.ShowDialog() = DialogResult.OK Then
                ' Selections add to earlier ones. A member already selected on an earlier
                ' Select... click is not added again.
                For Each item As ListViewItem In frmFolder.lstvwHouseholdMembers.Items
                    If item.Checked Then
                        ' Assumes the picker's rows are in the same order as
                        ' mHouseholdMemberItems, since the row index selects the member.
                        Dim member As WIC.Participant.HouseHoldMemberItem = mHouseholdMemberItems.Item(item.Index)
                        Dim alreadyAdded As Boolean = False
                        For Each assigned As WIC.Participant.HouseHoldMemberItem In mHouseholdImageAssignItems
                            ' Members are matched by StateWicId, not by object identity.
                            If assigned.StateWicId = member.StateWicId Then alreadyAdded = True
                        Next
                        If Not alreadyAdded Then mHouseholdImageAssignItems.Add(member)
                    End If
                Next
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Runs whether or not the dialog or the loop threw, releasing the picker form.
            frmFolder.Dispose()
            frmFolder = Nothing
        End Try
    End Sub

    Private Sub frmScannedDocumentInformation_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Me.Load
        Try

            'the btnAssignSelect button is shown only when multi scan assign is allowed.
            If WIC.LocalCache.BusinessRules.AllowMultiScanAssign() Then
                lblApplyMulti.Visible = True
                btnAssignSelect.Visible = True
                ' The participant lookup supplies the household id, and the second call returns
                ' the household's other members.
                mHouseholdMemberItems = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetOtherHouseHoldMembers(mStateWicId, WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(mStateWicId).Household.HouseholdId, False)
                ' With no other members there is nothing to assign, so the button stays visible
                ' but disabled.
                If mHouseholdMemberItems.Count > 0 Then
                    btnAssignSelect.Enabled = True
                Else
                    btnAssignSelect.Enabled = False
                End If
            Else
                btnAssignSelect.visible = False
                btnAssignSelect.Enabled = False
                lblApplyMulti.visible = False
            End If

            ' The help file is resolved relative to the parent of the application's base
            ' directory.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"

            'Load the DocumentImageType combo.
            LoadDocumentImageTypes()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor
        ' A fresh object per click keeps values from an earlier failed attempt out of this save.
        mMemberImage = New WIC.Participant.MemberImage()

        Try

            If (Verify() = False) Then  'verify all input fields. If any validations fails, return.
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' Order matters: the file must still exist to be read, the primary save precedes the
            ' extra ones, and deletion comes last. If any step throws, the file stays on disk and
            ' the dialog result is not set, but saves that already ran are not undone.
            Call CreateMemberImage() 'Create the image
            Call SaveMemberImage() 'save the image (multi or single depends on the future work if we can apply mutli actually)
            Call SaveAdditionalImageMembers()
            IO.File.Delete(mFileName)

            DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
            ' Finally still runs, but the confirmation and Close below are skipped, leaving the
            ' form open for another try.
            Exit Sub 'something horrible happened so exit here
        Finally
            Me.Cursor = Cursors.Default
            mMemberImage = Nothing
        End Try
        MsgBox("The current document has been successfully scanned and indexed.", MsgBoxStyle.OkOnly, "Scanning confirmation.")
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()

    End Sub


#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Reuses the MemberImage built for the primary participant, overwriting only StateWicId, so
    ''' every member gets the same contents, date, type and comments.
    ''' </summary>
    Private Sub SaveAdditionalImageMembers()     'add logic to add all of the other househould members for the multi image.
        Try
            If Not mHouseholdImageAssignItems Is Nothing And mHouseholdImageAssignItems.Count > 0 Then
                For Each item As WIC.Participant.HouseHoldMemberItem In mHouseholdImageAssignItems

                    'need to assign the aprropriate values for each houshold form.

                    MemberImage.StateWicId = item.StateWicId
                    WIC.ServiceAgents.Instance.ParticipantServicesAgent().SaveMemberImage(MemberImage)

                    mAdditionalIds = mAdditionalIds & ", " & item.StateWicId

                Next
            End If

        Catch ex As Exception
            ' Rethrown so btnOK_Click's handler reports it and skips deleting the file.
            Throw ex
        End Try

    End Sub

    Protected Sub CreateMemberImage()
        Try
            'setup all the creation of the binary file for saving.
            MemberImage.StateWicId = mStateWicId
            MemberImage.AddedDate = Now

            ' When this rule is on, the time is cut to whole seconds, e.g. 10:15:30.457 becomes
            ' 10:15:30.000.
            If WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers Then
                Dim temp As DateTime = Now
                temp = temp.AddMilliseconds(-temp.Millisecond)
                MemberImage.AddedDate = temp
            End If

            ' This is the DocumentImageTypeCd of the chosen row, because LoadDocumentImageTypes
            ' binds that as ValueMember.
            MemberImage.DocumentImageTypeCd = cboDocumentType.SelectedValue
            MemberImage.Comments = tbComments.Text
            MemberImage.ImageType = "1"

            'Get the image into a byte array.
            Dim fsFile As New IO.FileStream(mFileName, IO.FileMode.Open, IO.FileAccess.Read)
            Dim brFile As New IO.BinaryReader(fsFile)
            ' The whole file is read at once; CInt limits the length to the Int32 range.
            Dim byteArAttachment As Byte() = brFile.ReadBytes(CInt(fsFile.Length))
            ' Stored as Base64 text that is then passed through HtmlEncode.
            MemberImage.Contents = HttpUtility.HtmlEncode(Convert.ToBase64String(byteArAttachment))
            ' Closing releases the file handle so the File.Delete in btnOK_Click can succeed.
            fsFile.Close()
            ' The scanned file is kept on disk until the saves have run.

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Validate all necessary fields
    ''' </summary>
    Protected Function Verify() As Boolean
        'Verify that a type has been selected.
        If cboDocumentType.SelectedValue Is Nothing Then
            MsgBox("Please select a document type")
            Return False
        End If
        'Verify that comments have been entered.
        If tbComments.Text = "" Then
            ' Only an empty string is rejected; comments made of spaces pass.
            MsgBox("Please enter comments.")
            Return False
        End If
        Return True
    End Function

    Private Sub SaveMemberImage()

        Try
            ' Saves the image for the participant given by StateWicId; the extra household copies
            ' follow in SaveAdditionalImageMembers.
            WIC.ServiceAgents.Instance.ParticipantServicesAgent().SaveMemberImage(MemberImage)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub LoadDocumentImageTypes()
        Dim mcDocumentImageType As New WIC.Participant.DocumentImageTypes
        Dim mcBondDocumentImageType As New WIC.Participant.DocumentImageTypes
        Try
            'Fill the collection.
            Dim ed As New WIC.LocalCache.LocalReferenceData
            ' Fills mcDocumentImageType from locally cached reference data.
            ed.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.DocumentImageTypes, WIC.Participant.Mapping.DocumentImageTypeMapping.GetMappings, mcDocumentImageType, Nothing, False)

            'Filter on document image type = paper manifest scan
            Dim filtersDocumentImageType As New DRALENIA.BPDS.DataAccess.Filters
            filtersDocumentImageType.Add(New DRALENIA.BPDS.DataAccess.Filter("DocumentImageTypeCd", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, "8"), DRALENIA.BPDS.DataAccess.ComparerType.[And])
            mcBondDocumentImageType = mcDocumentImageType.Search(filtersDocumentImageType)

            ' If no type matches, the combo stays unbound, SelectedValue stays Nothing, and Verify
            ' rejects every OK click.
            If mcBondDocumentImageType.Count > 0 Then
                With cboDocumentType
                    ' A new BindingContext keeps this combo's current position independent of
                    ' other bindings on the form.
                    .BindingContext = New BindingContext
                    .DataSource = mcBondDocumentImageType
                    .DisplayMember = "Description"
                    .ValueMember = "DocumentImageTypeCd"
                    ' No type is preselected, so the user must choose one before Verify passes.
                    .SelectedIndex = -1
                End With
            End If
        Catch ex As Exception
            ' Errors are reported but not rethrown, so the form still opens with an empty combo.
            HandleException(ex, Me.Text)
        Finally
            mcDocumentImageType = Nothing
            mcBondDocumentImageType = Nothing
        End Try
    End Sub

#End Region

End Class
