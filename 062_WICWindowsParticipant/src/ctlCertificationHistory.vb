Imports DRALENIA.BPDS.Windows
Imports WIC.Common
Imports WIC.Common.ResourceManager
Imports WIC.LocalCache.Dictionary
Imports WIC.Participant
Imports WIC.ServiceAgents

''' <summary>
''' This control provides display of information related to a participant, displaying
''' the previous certification
''' </summary>
Public Class ctlCertificationHistory
    Inherits Wic.Windows.Participant.ctlParticipantControlBase

#Region "Member Variables"

    Private mStateWicID As String
    ' Member variable to hold the  certification id when Clicked on the trVIew control 
    Private certificationid As Integer
    ' Member variable to hold the mid certification id when Clicked on the trVIew control 
    Dim midcertificationid As Integer
    ' Member variable to hold the Certification End date for Displaying on the Cert Details Screen
    Private mCertEndDate As String

    ''' <summary>
    ''' Must not start with "Certification", because AfterSelect uses that prefix to tell
    ''' certification lines from this header.
    ''' </summary>
    Private Const ParentNodeHeader As String = "Previous Certifications"

    ''' <summary>
    ''' ImageList Keys
    ''' </summary>
    ''' <remarks>
    ''' The declaration order is critical for setting the index to be displayed in the list
    ''' </remarks>
    Private Enum ImageIndex
        ''' <summary>
        ''' Values 0-3 must match the order the images are added to the ImageList in
        ''' BindPreviousCertification. AfterSelect also reads a node's kind back from
        ''' SelectedImageIndex, so reordering either side breaks both the icons and the selection
        ''' logic.
        ''' </summary>
        Certification
        CertificationSubItem
        MidCertification
        MidCertificationSubItem
    End Enum


#End Region


#Region "Property Statement"
    ''' <summary>
    ''' Gets/sets state WIC Id
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>
    ''' </remarks>
    Public Property StateWicID() As String
        Get
            Return mStateWicID
        End Get
        Set(ByVal Value As String)
            mStateWicID = Value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' This method enables/disables the controls
    ''' </summary>
    ''' <param name="enable">Boolean value that determines if the controls are enabled</param>
    ''' <remarks></remarks>
    Public Overrides Sub EnableControls(ByVal enable As Boolean)
        Try
            ' The button is disabled whatever enable is. Only selecting a certification or
            ' mid-certification node turns it back on.
            btnShowDetails.Enabled = False
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' This method will fetch the previous certification data.  The certification history
    ''' will show item-by-item the certification history for the most recent assessment.
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub BindPreviousCertification()
        Dim oCertificationHistory As New dsCertificationHistory
        Dim nParentTreeNode As TreeNode
        Dim nChildTreeNode As TreeNode 'Holds Certification
        Dim oImageList As New ImageList
        Dim oResourceManager As New ResourceManager()
        Dim cert As Certification
        Dim nCertHistoryImageIndex As ImageIndex
        Dim nCertHistorySubItemImageIndex As ImageIndex

        Try
            oCertificationHistory = CType(Instance.ParticipantServicesAgent().GetCertificationHistory(StateWicID).Copy(), dsCertificationHistory)

            tvCertificationHistory.Nodes.Clear()

            ' tvCertificationHistory image list
            oImageList.Images.Add(CType(oResourceManager.GetImage(ResourceManager.ImageResourceLocatorTypeEnum.ParticipantCertificationFolder20X20), System.Drawing.Image))
            oImageList.Images.Add(CType(oResourceManager.GetImage(ResourceManager.ImageResourceLocatorTypeEnum.AddGreenPlus), System.Drawing.Image))
            oImageList.Images.Add(CType(oResourceManager.GetImage(ResourceManager.ImageResourceLocatorTypeEnum.Recurrency), System.Drawing.Image))
            oImageList.Images.Add(CType(oResourceManager.GetImage(ResourceManager.ImageResourceLocatorTypeEnum.Certification), System.Drawing.Image))
            ' Images are added in ImageIndex order: the folder at 0, the plus at 1, the recurrency
            ' image at 2 and the certification image at 3.
            Dim oPreviousImageList As ImageList = tvCertificationHistory.ImageList
            tvCertificationHistory.ImageList = oImageList
            If oPreviousImageList IsNot Nothing AndAlso oPreviousImageList IsNot oImageList Then
                oPreviousImageList.Dispose()
            End If

            'parent node 
            nParentTreeNode = tvCertificationHistory.Nodes.Add(ParentNodeHeader)

            ' One Parent Node will have many Cert Items as children
            For Each Row As DataRow In oCertificationHistory.Tables(0).Rows

                ' Get the date of the ineligible Date when adding the cert Line
                If Row("DEMOLINE") = "INELIGIBLE" Then
                    ' Ineligible rows get their text rebuilt as "Certification Attempt <start
                    ' date> - <ineligible reason>", with one service call per such row.
                    ' AfterSelect parses this shape, so the prefix, the word Attempt and the " - "
                    ' separator must stay.
                    cert = Instance.ParticipantServicesAgent().GetCertification(CInt(Row("CERTIFICATIONID")))
                    Row("CERTHISTORYLINE") = "Certification Attempt " + cert.StartDate.ToShortDateString + " - " + GetListItemDescription(DictionaryCategoryEnum.IneligibleReason, cert.IneligibleReasonCode, False)
                    cert = Nothing
                End If


                nChildTreeNode = New TreeNode(Row("CERTHISTORYLINE").ToString)
                nCertHistoryImageIndex = ImageIndex.Certification
                nCertHistorySubItemImageIndex = ImageIndex.CertificationSubItem

                ' A null MIDCERTIFICATIONID becomes an empty string here, so only rows with a
                ' mid-certification id are treated as mid-certifications. Their Tag holds that id
                ' instead of the certification id.
                If Not String.IsNullOrEmpty(Row("MIDCERTIFICATIONID").ToString()) Then
                    nChildTreeNode.Tag = Row("MIDCERTIFICATIONID")
                    nCertHistoryImageIndex = ImageIndex.MidCertification
                    nCertHistorySubItemImageIndex = ImageIndex.MidCertificationSubItem
                Else
                    nChildTreeNode.Tag = Row("CERTIFICATIONID")
                End If

                nChildTreeNode.ImageIndex = nCertHistoryImageIndex
                nChildTreeNode.SelectedImageIndex = nCertHistoryImageIndex

                'Add the child node
                nParentTreeNode.Nodes.Add(nChildTreeNode)

                ' Expand the child node 
                If oCertificationHistory.Tables(0).Rows.IndexOf(Row) = 0 Then
                    ' Only the first history row is opened. IndexOf rescans the rows on each pass.
                    nChildTreeNode.Expand()
                    nParentTreeNode.Expand()
                End If

                ' Add the sub items for the child nodes
                With nChildTreeNode
                    ' Ineligible attempts have no steps and stay leaf nodes.
                    If Row("DEMOLINE") <> "INELIGIBLE" Then
                        ' Step nodes carry a sub-item image index, so selecting one falls to Case
                        ' Else and disables the button.
                        .Nodes.Add(AddCertStepNode(Row("DEMOLINE").ToString, nCertHistorySubItemImageIndex))
                        .Nodes.Add(AddCertStepNode(Row("HEALTHINFOLINE").ToString, nCertHistorySubItemImageIndex))
                        .Nodes.Add(AddCertStepNode(Row("HEIGHTWEIGHTLINE").ToString, nCertHistorySubItemImageIndex))
                        .Nodes.Add(AddCertStepNode(Row("BLOODWORKLINE").ToString, nCertHistorySubItemImageIndex))
                        .Nodes.Add(AddCertStepNode(Row("IMMUNIZATIONLINE").ToString, nCertHistorySubItemImageIndex))
                        .Nodes.Add(AddCertStepNode(Row("VENACONTACTLINE").ToString, nCertHistorySubItemImageIndex))
                        .Nodes.Add(AddCertStepNode(Row("RISKFACTORLINE").ToString, nCertHistorySubItemImageIndex))
                        .Nodes.Add(AddCertStepNode(Row("REFERRALLINE").ToString, nCertHistorySubItemImageIndex))
                        .Nodes.Add(AddCertStepNode(Row("NUTRITIONEDLINE").ToString, nCertHistorySubItemImageIndex))
                        .Nodes.Add(AddCertStepNode(Row("FOODPRESCRIPTIONLINE").ToString, nCertHistorySubItemImageIndex))
                        .Nodes.Add(AddCertStepNode(Row("SOAPNOTELINE").ToString, nCertHistorySubItemImageIndex))
                    End If
                End With

            Next
            nParentTreeNode = Nothing

            'Expand the parent node
            tvCertificationHistory.Nodes(0).Expand()
            ' Nodes(0) is always the header. With no history rows it has no children.
            If tvCertificationHistory.Nodes(0).Nodes.Count > 0 Then
                tvCertificationHistory.Nodes(0).Nodes(0).ExpandAll()
            End If
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' This method adds the sub item to the certification tree node
    ''' </summary>
    ''' <param name="PlaceHolder">
    ''' placeholder to hold the description based on IsCompleted columns in table
    ''' </param>
    ''' <param name="ImageIndex">
    ''' Image index of the sub item
    ''' </param>
    ''' <returns></returns>
    ''' <remarks>
    ''' </remarks>
    Private Function AddCertStepNode(ByVal PlaceHolder As String, ByVal ImageIndex As ImageIndex) As TreeNode
        Dim nTreeNode As TreeNode

        Try
            nTreeNode = New TreeNode(PlaceHolder)
            nTreeNode.ImageIndex = ImageIndex
            nTreeNode.SelectedImageIndex = ImageIndex
            Return nTreeNode
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' This method will be fired when the users click on the show details button.
    ''' It will display the frmCertificationDetails form with the specified Certification ID.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' </remarks>
    Private Sub btnShowDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowDetails.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' AfterSelect always zeroes one of the two ids, so at most one of them is non-zero
            ' here.
            If certificationid > 0 Then
                Using oSelectedCertification As New frmCertificationDetails
                    oSelectedCertification.CertificationID = certificationid
                    oSelectedCertification.Statewicid = StateWicID
                    ' Pass the End date for display on the cert Details Screen
                    oSelectedCertification.CertEndDate = mCertEndDate
                    oSelectedCertification.ShowDialog()
                End Using

            ElseIf midcertificationid > 0 Then
                'following logic adopted from Certprintinfo control
                Using oMidCertAssessmentDetailsForm As New frmMidCertificationAssessmentDetails("Mid-certification Assessment Details", GetIcon(IconResourceLocatorTypeEnum.Certification, IconDimension.Small), midcertificationid, StateWicID)
                    oMidCertAssessmentDetailsForm.ShowDialog()
                End Using
            End If

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            ' Restored in Finally so a failed dialog still clears the wait cursor.
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' This method handles the Click Event when a node is selected in the trVIew control
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>

    Private Sub tvCertificationHistory_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvCertificationHistory.AfterSelect
        Dim selectedTreeNode As TreeNode

        Try
            selectedTreeNode = tvCertificationHistory.SelectedNode

            ' If parent node is selected, Certification show details would be false

            Select Case selectedTreeNode.SelectedImageIndex
                ' The node kind comes from the image index assigned in BindPreviousCertification.
                Case ImageIndex.Certification

                    ' Excludes the header node, whose text does not start with "Certification", so
                    ' it never enables the button.
                    If selectedTreeNode.Text.StartsWith("Certification") Then
                        certificationid = CInt(selectedTreeNode.Tag)
                        midcertificationid = 0
                        ' Add the Certification End Date to display on the Certificaiton Details Screen.

                        If selectedTreeNode.Text.Contains("Attempt") Then
                            ' Attempt lines keep everything after the first "- ", which is the
                            ' ineligible reason, so "Certification Attempt <date> - <reason>"
                            ' yields "<reason>".
                            mCertEndDate = selectedTreeNode.Text.Substring(selectedTreeNode.Text.IndexOf("-") + 2, selectedTreeNode.Text.Length - selectedTreeNode.Text.IndexOf("-") - 2)
                        Else
                            ' Other lines take exactly the 10 characters after the first "- ".
                            ' Shorter text throws and is passed to HandleException.
                            mCertEndDate = selectedTreeNode.Text.Substring(selectedTreeNode.Text.IndexOf("-") + 2, 10)
                        End If

                        btnShowDetails.Enabled = True
                    Else
                        certificationid = 0
                        midcertificationid = 0
                        btnShowDetails.Enabled = False
                    End If


                Case ImageIndex.MidCertification
                    certificationid = 0
                    ' For these nodes the Tag holds MIDCERTIFICATIONID.
                    midcertificationid = CInt(selectedTreeNode.Tag)
                    btnShowDetails.Enabled = True


                Case Else
                    certificationid = 0
                    midcertificationid = 0
                    btnShowDetails.Enabled = False
            End Select

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            selectedTreeNode = Nothing
        End Try
    End Sub

#End Region

End Class
