' Lists a participant's scanned documents in a grid and lets staff view them, delete them, or move
' them to another participant. The caller sets StateWicId before showing the form. Load builds the
' grid columns and calls DisplayMemberImageItems, which fetches the items, replaces each type code
' with its description and binds the list. View, reassign and delete read the selected rows back
' from that bound collection by row index. Delete and reassign end by calling
' DisplayMemberImageItems again, which closes the form once no documents remain.
#Region " Imports "

Imports WIC.LocalCache
Imports DRALENIA.BPDS.DataAccess
Imports System.IO
Imports WIC.Common
Imports WIC.Security
Imports WIC.Shared
Imports WIC.Windows.Common
Imports WIC.Participant
Imports WIC.Participant.Mapping

#End Region

Public Class frmScannedDocuments
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Set through StateWicId before the form loads. Every service call uses it as the key, and it
    ''' also appears in the window title.
    ''' </summary>
    Dim mStateWicId As String
    ''' <summary>
    ''' Holds the last image fetched by view, reassign or the household delete. The handlers reuse
    ''' it between calls; it is not kept per row.
    ''' </summary>
    Dim mMemberImage As New MemberImage
    ''' <summary>
    ''' The grid's data source. The button handlers treat grid row n as item n of this collection.
    ''' </summary>
    Dim mMemberImageItems As New MemberImageItems
    ''' <summary>
    ''' Once true it stays true. After that, DisplayMemberImageItems closes the form without its
    ''' warning when a delete or reassign leaves no documents.
    ''' </summary>
    Dim mDeleteOrReassignMemberImage As Boolean = False
    Dim mHouseholdMemberItems As HouseHoldMemberItems

    ''' <summary>
    ''' Write-only and must be set before Load. Otherwise the id is Nothing for the title and for
    ''' the fetch.
    ''' </summary>
    Public WriteOnly Property StateWicId() As String
        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property

#Region " Private Methods "

    Private Sub BindMemberImageColumns()
        Dim tsWaitingList As New DataGridTableStyle()
        Try
            tsWaitingList.RowHeadersVisible = True
            ' The DataGrid applies a table style only when this MappingName matches the list name
            ' of the bound data.
            tsWaitingList.MappingName = "MemberImageItems"

            GuiUtils.AddColumnToTableStyle(tsWaitingList, "AddedDate", "Date/Time Scanned", 110, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tsWaitingList, "DocumentImageType", "Document Type", 100, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tsWaitingList, "Comments", "Comments", 300, "", HorizontalAlignment.Left, False)

            'add the table style to the scanned documents grid
            Me.dgScannedDocuments.TableStyles.Add(tsWaitingList)

            Me.dgScannedDocuments.AllowNavigation = False
            Me.dgScannedDocuments.AllowSorting = True

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

#Region " Event handlers "

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmScannedDocuments_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The Finally block restores the default cursor even when binding or loading throws.
        Cursor = Cursors.WaitCursor

        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\Clinic.chm"
        Me.HelpProvider1.SetHelpKeyword(Me, "common/scanned_documents_screen.htm")

        Text = "Scanned Documents - WIC ID:" & mStateWicId

        Dim mResourceManager As New WIC.Common.ResourceManager

        Try
            BindMemberImageColumns()

            DisplayMemberImageItems()

            ' Delete and reassign are enabled only in local application mode. In any other mode
            ' the form can only view documents.
            If Utilities.ApplicationMode = Utilities.ApplicationModeType.Local Then
                Me.btnDeleteDocuments.Enabled = True
                Me.btnReassignDocuments.Enabled = True
            Else
                Me.btnDeleteDocuments.Enabled = False
                Me.btnReassignDocuments.Enabled = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mResourceManager = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub DisplayMemberImageItems()
        Try
            ' Each call replaces the whole collection, so after a delete or reassign the grid
            ' shows the service's current list.
            mMemberImageItems = ServiceAgents.Instance.ParticipantServicesAgent.GetMemberImageItems(mStateWicId)
            If mMemberImageItems.Count > 0 Then

                Dim mReferenceData As LocalReferenceData = New LocalReferenceData()
                Dim mDocumentImageTypes As DocumentImageTypes = New DocumentImageTypes()
                Dim mFilters As New DRALENIA.BPDS.DataAccess.Filters
                Dim mDocumentImageType As New DocumentImageType

                'Get the Document Image Type description. 
                mReferenceData.GetData(LocalReferenceData.TableEnum.DocumentImageType, Mapping.DocumentImageTypeMapping.GetMappings(), mDocumentImageTypes, Nothing, False)
                mReferenceData = Nothing

                ' One filter is built here with a placeholder value. The loop below overwrites
                ' that value for each item instead of building a new filter.
                mFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("DocumentImageTypeCd", DRALENIA.BPDS.DataAccess.OperatorType.Is, ""), DRALENIA.BPDS.DataAccess.ComparerType.And)
                Dim d As MemberImageItem
                For Each d In mMemberImageItems
                    mFilters.Item(0).Value = d.DocumentImageTypeCd
                    Dim mFilteredDocumentImageType As DocumentImageTypes = mDocumentImageTypes.Search(mFilters)
                    ' Only an exact single match replaces the code. For example, code "3" matching
                    ' one type becomes that type's description; zero or several matches leave the
                    ' code as it is. The delete handler compares against this replaced text.
                    If mFilteredDocumentImageType.Count = 1 Then
                        d.DocumentImageTypeCd = mFilteredDocumentImageType(0).Description
                    End If
                Next d

                ' Setting the source to Nothing first makes the grid rebind completely to the
                ' refreshed list.
                dgScannedDocuments.DataSource = Nothing
                dgScannedDocuments.DataSource = mMemberImageItems
                ' Selects the first row, so View and the delete/reassign loops have a selection
                ' after each refresh.
                dgScannedDocuments.Select(0)
            Else
                If mDeleteOrReassignMemberImage = False Then
                    MsgBox("There are no documents associated with this participant.", MsgBoxStyle.Exclamation)
                End If

                ' This also runs during Load when the participant has no documents, so the form
                ' closes right after the warning.
                Me.Close()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnViewDocument_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewDocument.Click

        Dim mAddedDttm As DateTime

        Try
            ' The current row number indexes straight into the bound collection. AddedDate and the
            ' WIC id together identify the image to fetch.
            mAddedDttm = mMemberImageItems(Me.dgScannedDocuments.CurrentCell.RowNumber).AddedDate

            mMemberImage = ServiceAgents.Instance.ParticipantServicesAgent.GetMemberImage(mStateWicId, mAddedDttm.ToString)

            'There needs to be at least 6 characters for the checking below to work.
            If mMemberImage.Contents.Length < 6 Then
                MsgBox("The image cannot be displayed from the local MIMETO database.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            Dim mFileContent As Byte()
            mFileContent = Convert.FromBase64String(mMemberImage.Contents)

            'First assume document image to be a tif file
            'JPEG - /9j/4A
            'PDF -  JVBERi
            'TIFF - SUkqAA
            'TIF- TU0AK
            Dim mExtension As String = ".tif"
            ' Only the first six base64 characters are compared with the prefixes listed above.
            ' Any other start, including the TIFF prefixes, keeps the .tif default.
            Select Case mMemberImage.Contents.Substring(0, 6)
                Case "/9j/4A"
                    mExtension = ".jpg"
                Case "JVBERi"
                    mExtension = ".pdf"
            End Select

            ' The decoded bytes and the chosen extension go to PreviewFile, which decides how the
            ' file is opened.
            ImagingUtils.PreviewFile(mFileContent, mExtension)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnReassignDocuments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReassignDocuments.Click
        Dim mAddedDttm As DateTime
        Dim mMemberImageDeleteAfterReassign As MemberImage

        Try
            ' Without Modify permission on the participant folder, the user only gets a message
            ' and nothing changes.
            If Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.ParticipantFolder) Then
                mMemberImageDeleteAfterReassign = New MemberImage

                Dim frmStateWicID As New frmScanningReassignment
                frmStateWicID.ShowDialog()

                ' Read after ShowDialog returns. It is empty when no id was chosen, and then
                ' nothing is reassigned.
                Dim mNewStateWicID As String = frmStateWicID.StateWicId

                frmStateWicID.Dispose()
                frmStateWicID = Nothing

                If mNewStateWicID <> "" Then
                    mDeleteOrReassignMemberImage = True
                    ' Walks every row index and acts only on rows the grid marks as selected, so a
                    ' multi-row selection is moved in one pass.
                    For mIndex As Integer = 0 To mMemberImageItems.Count - 1
                        If dgScannedDocuments.IsSelected(mIndex) Then
                            'Get the member image local database from the DB and then save it to the server DB
                            mAddedDttm = mMemberImageItems(mIndex).AddedDate
                            mMemberImage = ServiceAgents.Instance.ParticipantServicesAgent.GetMemberImage(mStateWicId, mAddedDttm)

                            ' The same MemberImage object is reused for every selected row. Each
                            ' field is overwritten before the save.
                            mMemberImageDeleteAfterReassign.StateWicId = mNewStateWicID
                            mMemberImageDeleteAfterReassign.AddedDate = mMemberImage.AddedDate
                            mMemberImageDeleteAfterReassign.DocumentImageTypeCd = mMemberImage.DocumentImageTypeCd
                            mMemberImageDeleteAfterReassign.Comments = mMemberImage.Comments
                            mMemberImageDeleteAfterReassign.Contents = mMemberImage.Contents

                            ' The copy is saved under the new id before the original is deleted.
                            ' If the save throws, control jumps to the Catch and the original
                            ' stays in place.
                            ServiceAgents.Instance.ParticipantServicesAgent.SaveMemberImage(mMemberImageDeleteAfterReassign)

                            'Delete the member image local database
                            ServiceAgents.Instance.ParticipantServicesAgent.DeleteMemberImage(mStateWicId, mAddedDttm)
                        End If
                    Next

                    mAddedDttm = mMemberImageItems(Me.dgScannedDocuments.CurrentCell.RowNumber).AddedDate

                    ' Shown after all selected rows are processed. The refresh that follows closes
                    ' the form if no documents are left.
                    MsgBox("The selected document(s) have been reassigned to State Wic Id " & mNewStateWicID & ".")
                    'Refreash the member image attachments
                    DisplayMemberImageItems()

                    mMemberImageDeleteAfterReassign = Nothing
                End If
            Else
                MsgBox(ResourceManager.GetString(5109D, New String() {"re-assign", "Document"}), MsgBoxStyle.Exclamation, Me.Text)

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnDeleteDocuments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteDocuments.Click
        Dim mAddedDttm As DateTime

        Try
            If Security.ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Modify, FeatureTypeEnum.ParticipantFolder) Then
                Dim mMessage As String = "Do you want to delete the selected document(s)?"
                ' DefaultButton2 makes Cancel the default button, so pressing Enter does not
                ' delete.
                Dim mStyle As MsgBoxStyle = MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2
                Dim mTitle As String = "Deletion Confirmation"

                Dim mResponse As MsgBoxResult
                mResponse = MsgBox(mMessage, mStyle, mTitle)

                If mResponse = MsgBoxResult.Ok Then
                    mDeleteOrReassignMemberImage = True
                    For mIndex As Integer = 0 To mMemberImageItems.Count - 1
                        If dgScannedDocuments.IsSelected(mIndex) Then
                            'Get the added date of the member image
                            mAddedDttm = mMemberImageItems(mIndex).AddedDate
                            'Delete the member image  database
                            ServiceAgents.Instance.ParticipantServicesAgent.DeleteMemberImage(mStateWicId, mAddedDttm)
                            'If the document scanned is of type 'Receipt Confirmation', then delete the 
                            'scanned document from other household members and delete the food instruments if any
                            'associated with that scanned document.
                            If mMemberImageItems(mIndex).DocumentImageTypeCd = "Receipt Confirmation" Then

                                'Get the list of all other HH members
                                mHouseholdMemberItems = ServiceAgents.Instance.ParticipantServicesAgent.GetOtherHouseHoldMembers(mStateWicId, ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(mStateWicId).Household.HouseholdId, False)
                                'If the member has other household members, then check for the member image table for the receipt confirmation document image type to see if one exists, if yes , set it's record status to 'D'
                                If mHouseholdMemberItems IsNot Nothing AndAlso mHouseholdMemberItems.Count > 0 Then
                                    For Each mHouseHoldMemberItem As HouseHoldMemberItem In mHouseholdMemberItems
                                        ' Another member's image is fetched by the same added
                                        ' date. It is batch-deleted only when it exists and its
                                        ' type code is "8".
                                        mMemberImage = ServiceAgents.Instance.ParticipantServicesAgent.GetMemberImage(mHouseHoldMemberItem.StateWicId, mAddedDttm.ToString)
                                        If mMemberImage IsNot Nothing AndAlso mMemberImage.DocumentImageTypeCd = "8" Then
                                            ServiceAgents.Instance.ParticipantServicesAgent.DeleteBatchMemberImage(mMemberImage)
                                        End If
                                    Next
                                End If

                                'Remove the corresponding food instrument if any
                                Dim mFis As FoodInstruments.FoodInstrumentBatchListItems = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodInstrumentsInBatch(0, mStateWicId, Nothing)
                                Dim mFilters As New Filters
                                mFilters.Add(New Filter("AddedDttm", OperatorType.Is, mAddedDttm), ComparerType.And)
                                Dim mSearchedFis As FoodInstruments.FoodInstrumentBatchListItems = mFis.Search(mFilters)
                                If mSearchedFis IsNot Nothing AndAlso mSearchedFis.Count > 0 Then
                                    ' Only the first match is updated. Its batch issue detail gets
                                    ' status "D", the current staff name, and MinValue for both
                                    ' dates.
                                    Dim mBatchIssueId As Integer = mSearchedFis(0).BatchIssueId
                                    Dim mFoodInstrumentSetId As Integer = mSearchedFis(0).FoodInstrumentSetId
                                    ServiceAgents.Instance.FoodInstrumentServiceAgent.UpdateBatchIssueDetail(mBatchIssueId, mFoodInstrumentSetId, Security.ApplicationManager.CurrentStaffMember.Identity.Name, "D", DateTime.MinValue, DateTime.MinValue)
                                End If
                            End If

                        End If
                    Next

                    'Refreash the member image attachments
                    DisplayMemberImageItems()
                Else
                    Exit Sub
                End If

            Else
                MsgBox(ResourceManager.GetString(5109D, New String() {"delete", "Document"}), MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

End Class
