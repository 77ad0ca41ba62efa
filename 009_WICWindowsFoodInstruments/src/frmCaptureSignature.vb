' Collects a signature on an external signature pad, either as receipt of issued benefits or as
' the certification's rights and responsibilities signature, and stores it. The caller sets the
' properties before the form loads. A non-null issuance list selects the benefits mode; otherwise
' ParticipantName selects the rights mode. Load fills the tree. In the benefits mode it also saves
' mailed-benefit notes and shows any current household signature. Capture turns the tree into a
' 1-based chain of text screens ending in a signature prompt, the device's button events walk that
' chain, and Save stores the signature and closes with OK.
Option Explicit On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Windows.Common
Imports WIC.FoodInstruments
Imports WIC.LocalCache
Imports WIC.Utilities

Public Class frmCaptureSignature

#Region " Private Data Members"

    ''' <summary>
    ''' Declared WithEvents so that the disconnect and button handlers stay wired each time Load or
    ''' Capture assigns a new controller; it stays Nothing until one of them does, which is why
    ''' ResetUserInterface and Save test it first.
    ''' </summary>
    Private WithEvents mSDC As Common.SignatureDeviceController
    ''' <summary>
    ''' VB Collection, so it is 1-based: btnCapture_Click adds the text screens first and the
    ''' signature prompt last, and mScreenIndex indexes into it.
    ''' </summary>
    Private mScreens As Collection
    Private mScreenIndex As Integer
    Private mFIPrintInfoList As FoodInstrumentIssuanceList
    Private mParticipantName As String
    Private mStateWicId As String
    Private mCertificationId As String
    Private mSignature As FoodInstrumentSignature
    ''' <summary>
    ''' Defaults for the note type and subject; GetSystemNoteTypeSujectValues overwrites each only
    ''' when its lookup finds exactly one match.
    ''' </summary>
    Private mSysNoteTypeVal As Int16 = 1
    Private mSysNoteSubjectVal As String = Nothing
    Private Const RootNodeText As String = "Participants"
    Private Const SysGenNotesType As String = "System Note"
    Private Const SysGenNotesText As String = "Benefits Mailed to Participant"
    Private Const NotesSubjectCategory As String = "NOTESUBJECT"
    Private Const NotesTypeCategory As String = "NOTETYPE"
#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Runs when the pad drops off: it clears and closes the device and re-enables Capture. It also
    ''' disables Save, so a signature cannot be stored from a lost session.
    ''' </summary>
    Private Sub mSDC_DeviceDisconnected(ByVal sender As Object, ByVal e As System.EventArgs) Handles mSDC.DeviceDisconnected

        Try

            ' Clearing may fail once the pad is gone; that error is swallowed so CloseDevice and
            ' the button reset still run.
            Try
                mSDC.ClearSignatureWindow()
            Catch ex As Exception
            End Try

            mSDC.CloseDevice()

            btnCapture.Enabled = True
            btnSave.Enabled = False
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmCaptureSignature_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        HelpProvider1.HelpNamespace = String.Concat(AppDomain.CurrentDomain.BaseDirectory, "..\help\Clinic.chm")
        Try
            Dim resMgr As New WIC.Common.ResourceManager
            Me.Icon = resMgr.GetIcon(4136)

            btnSave.Enabled = False

            ' The benefits mode takes priority. The tree is root "Participants" (image 0), one
            ' node per issuance (image 1), and one node per food instrument set (image 2).
            ' btnCapture_Click later reads this tree to build the pad screens.
            If Not mFIPrintInfoList Is Nothing Then
                Dim il As New ImageList
                il.Images.Add(resMgr.GetIcon(4136))
                il.Images.Add(resMgr.GetImage(71))
                il.Images.Add(resMgr.GetImage(72))

                tvChecks.ImageList = il

                Dim aParticipants As New TreeNode
                aParticipants.ImageIndex = 0
                aParticipants.SelectedImageIndex = 0
                aParticipants.Text = RootNodeText
                tvChecks.Nodes.Add(aParticipants)
                Dim aAuthorizedRep As TreeNode
                Dim asCodes As TreeNode
                For Each issuance As FoodInstrumentIssuance In FoodInstrumentIssuanceList
                    aAuthorizedRep = New TreeNode
                    aAuthorizedRep.ImageIndex = 1
                    aAuthorizedRep.SelectedImageIndex = 1
                    ' The participant line carries the StateWicId of the issuance's first set, so
                    ' each issuance is expected to hold at least one set.
                    aAuthorizedRep.Text = WIC.Common.Utilities.BuildParticipantName(issuance.FirstName, issuance.MI, issuance.LastName) & " " & issuance.FoodInstrumentSets(0).StateWicId
                    aParticipants.Nodes.Add(aAuthorizedRep)
                    For Each fSet As FoodInstrumentSet In issuance.FoodInstrumentSets
                        asCodes = New TreeNode

                        Dim minFINumber As String
                        Dim maxFINumber As String
                        ' After the ascending sort, the first and last entries give the benefit
                        ' range shown on the set's node and written in the mailed note.
                        fSet.FoodInstruments.Sort("SerialNo", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                        minFINumber = fSet.FoodInstruments(0).SerialNo
                        maxFINumber = fSet.FoodInstruments(fSet.FoodInstruments.Count - 1).SerialNo

                        Dim textBuilder As New System.Text.StringBuilder
                        ' For example, a set used from 03/01 to 03/31 with serials 1001 to 1003
                        ' reads "03/01/yyyy - 03/31/yyyy  Benefits:1001 - 1003".
                        textBuilder.Append(Format(fSet.FirstUseDate, "MM/dd/yyyy"))
                        textBuilder.Append(" - ")
                        textBuilder.Append(Format(fSet.LastUseDate, "MM/dd/yyyy"))
                        textBuilder.Append("  Benefits:")
                        textBuilder.Append(minFINumber)
                        textBuilder.Append(" - ")
                        textBuilder.Append(maxFINumber)

                        asCodes.Text = textBuilder.ToString

                        asCodes.ImageIndex = 2
                        asCodes.SelectedImageIndex = 2
                        aAuthorizedRep.Nodes.Add(asCodes)

                        ' Create Mailed Checks Note
                        If fSet.Mailed = "Y" And LocalCache.BusinessRules.GetCreateGeneralNoteWhenMailingChecks Then
                            ' The note is saved during Load, so every opening of the form in this
                            ' mode saves one note for each mailed set, even if no signature is
                            ' ever captured.
                            Dim note As Participant.HealthNote = New Participant.HealthNote
                            Dim noteText As String
                            ' A single instrument gives equal bounds and the singular wording.
                            ' Serials 1001 to 1003 give "Benefit number(s) 1001 - 1003 were
                            ' mailed."
                            If minFINumber = maxFINumber Then
                                noteText = "Benefit number(s) " & minFINumber & " was mailed."
                            Else
                                noteText = "Benefit number(s) " & minFINumber & " - " & maxFINumber & " were mailed."
                            End If
                            ' Refreshed for each note. A missing or ambiguous lookup keeps the
                            ' earlier values, so the type falls back to 1 and the subject stays
                            ' Nothing.
                            GetSystemNoteTypeSujectValues()
                            note.StateWicId = fSet.StateWicId
                            note.Text = noteText.Replace(vbCrLf, vbLf) 'handle note import correctly
                            note.TypeCode = mSysNoteTypeVal
                            ' Without a resolved subject the note is saved without a subject id
                            ' and is not marked as a system note.
                            If Not mSysNoteSubjectVal Is Nothing Then
                                note.NoteSubjectID = CStr(mSysNoteSubjectVal)
                                note.IsSystemNote = True
                            End If
                            note.ApplicationAreaCode = "9"
                            note.UpdateRecordCode = "N"
                            note.CreateUserId = System.Threading.Thread.CurrentPrincipal.Identity.Name
                            note.CreateDate = Now
                            note.IsProtected = False
                            ServiceAgents.Instance.ParticipantServicesAgent.SaveHealthNote(note)
                        Else
                            'do not create note
                        End If

                    Next
                Next
                ' An existing household signature is loaded into a controller that is never
                ' opened. Its data alone lets Save proceed without a new capture, and the preview
                ' uses the same 208x48 size as a fresh capture.
                Dim sig As FoodInstrumentSignature = ServiceAgents.Instance.FoodInstrumentServiceAgent.CheckForCurrentHouseholdSignature(mStateWicId)
                If Not sig Is Nothing Then
                    If sig.FoodInstrumentSignatureId > 0 Then
                        mSDC = New Common.SignatureDeviceController
                        mSDC.SignatureData = sig.SignatureData
                        picSignature.Image = mSDC.GetSignatureImage(mSDC.SignatureData, 208, 48)
                        btnSave.Enabled = True
                    End If
                End If
                tvChecks.ExpandAll()
            ElseIf Not String.IsNullOrEmpty(mParticipantName) Then
                ' The certification's rights and responsibilities signature: the participant certified.
                tvChecks.Nodes.Add(RootNodeText).Nodes.Add(mParticipantName & " " & mStateWicId)
                tvChecks.ExpandAll()
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Builds the screen chain, then opens the device and shows screen 1. Both buttons are disabled
    ''' until the device reports back through mSDC_ButtonPressed or mSDC_DeviceDisconnected, or an
    ''' open failure re-enables Capture.
    ''' </summary>
    Private Sub btnCapture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCapture.Click
        Try
            btnCapture.Enabled = False
            btnSave.Enabled = False
            mScreens = New Collection

            UpdateDeviceStatus("Initializing device. Please Wait...")

            ' Display the instructions and the signature prompt on the screens.

            Dim s As New Common.Screen
            s.ScreenType = Common.Screen.ScreenTypeEnum.Text
            ' The first screen offers only Next because nothing precedes it; later text screens
            ' allow Previous too.
            s.NavigationStyle = Common.Screen.NavigationStyleTypeEnum.Next

            ' Loop through the participants and build the necessary screens
            s.Line(1) = "Please sign to confirm that you received the"
            s.Line(2) = "following benefits:"
            s.Line(3) = " "
            Dim lineNumber As Int32 = 4
            For Each node As TreeNode In tvChecks.Nodes(0).Nodes
                Dim i As Int32 = node.GetNodeCount(True) + 1
                If ((lineNumber + (i - 1)) > 9) Then
                    lineNumber = 1
                End If
                ' lineNumber can only be 1 after the reset above, because it starts at 4 and only
                ' grows, so this is where a full screen is stored.
                If lineNumber = 1 Then
                    ' add a screen to the collection
                    mScreens.Add(s)
                    ' start a new Screen and set defaults
                    s = New Common.Screen
                    s.ScreenType = Common.Screen.ScreenTypeEnum.Text
                    s.NavigationStyle = Common.Screen.NavigationStyleTypeEnum.Next_Previous
                End If
                s.Line(lineNumber) = node.Text
                lineNumber += 1
                For Each childnode As TreeNode In node.Nodes
                    s.Line(lineNumber) = "  " & childnode.Text
                    lineNumber += 1
                Next
            Next
            ' add the last screen
            mScreens.Add(s)

            s = New Common.Screen
            ' The signature prompt is always the last screen and has no navigation. The pad's
            ' SignatureOK and SignatureCancel buttons drive what happens next.
            s.ScreenType = Common.Screen.ScreenTypeEnum.SignaturePrompt
            s.NavigationStyle = Common.Screen.NavigationStyleTypeEnum.None
            mScreens.Add(s)

        Catch ex As Exception
            MsgBox(ex.Message)
            ClearDeviceStatus()
        End Try
        Try
            picSignature.Image = Nothing

            ' A fresh controller replaces any earlier one, including one preloaded by Load, so its
            ' old signature data does not carry into Save.
            mSDC = New Common.SignatureDeviceController

            mSDC.ShowLCDWindow = True
            mSDC.OpenDevice()


            ' Screens are numbered from 1 because mScreens is a VB Collection.
            mScreenIndex = 1
            mSDC.ShowScreen(mScreens(mScreenIndex))

        Catch ex As Exception
            MsgBox(ex.Message)
            mSDC.CloseDevice()
            btnCapture.Enabled = True
            lblStatus.Text = ""
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Save proceeds only when a controller exists and holds signature bytes, from a pad
        ' capture or from the household signature preloaded in Load.
        If Not mSDC Is Nothing AndAlso mSDC.SignatureData.Length > 0 Then
            Try
                Me.Cursor = Cursors.WaitCursor
                Dim sig As New FoodInstrumentSignature
                With sig
                    .SignatureData = mSDC.SignatureData
                    .SignedDttm = Now
                End With
                ' An unset issuance list means the rights mode. There the signature goes to the
                ' certification, and CertificationId must convert with CInt.
                If FoodInstrumentIssuanceList Is Nothing Then
                    ' The rights and responsibilities signature is kept with the certification.
                    Dim rightsSignature As New Participant.Signature
                    rightsSignature.ESignature = sig.SignatureData
                    rightsSignature.SignedDateTime = sig.SignedDttm
                    ServiceAgents.Instance.ParticipantServicesAgent.SaveRightsSignature(CInt(mCertificationId), rightsSignature)
                Else
                ' save a signature record for each FoodInstrumentSetId
                For Each issuance As FoodInstrumentIssuance In FoodInstrumentIssuanceList
                    For Each fSet As FoodInstrumentSet In issuance.FoodInstrumentSets
                        ' Each call receives the object returned by the previous save, and the
                        ' last returned object becomes the form's Signature.
                        sig = ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodInstrumentSignature(fSet.FoodInstrumentSetID, sig)
                    Next
                Next
                End If

                ResetUserInterface()
                ' The signature data has already been copied into sig, so clearing the pad screen
                ' here cannot affect what was saved.
                If Not mSDC Is Nothing Then
                    mSDC.ClearScreen()
                End If
                Me.Signature = sig
                Me.DialogResult = DialogResult.OK
            Catch ex As Exception
                Me.HandleException(ex, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
            ' The form closes even when saving failed. DialogResult is then left unset to OK, so
            ' the caller can tell the two cases apart.
            Me.Close()
        Else
            MsgBox("Signature is required to proceed.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, Me.Text)
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ResetUserInterface()

            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The pad reports button presses here. Next and Previous move one step along mScreens.
    ''' SignatureOK closes the device and shows the preview. SignatureCancel asks for confirmation
    ''' and, if refused, shows the current screen again.
    ''' </summary>
    Private Sub mSDC_ButtonPressed(ByVal button As Common.Screen.ButtonTypeEnum) Handles mSDC.ButtonPressed
        Try
            ClearDeviceStatus()
            Select Case button
                Case Common.Screen.ButtonTypeEnum.Next
                    mScreenIndex += 1
                    mSDC.ShowScreen(mScreens(mScreenIndex))
                Case Common.Screen.ButtonTypeEnum.Previous
                    mScreenIndex -= 1
                    mSDC.ShowScreen(mScreens(mScreenIndex))
                Case Common.Screen.ButtonTypeEnum.SignatureOK

                    ResetUserInterface()

                    ' The preview is drawn after ResetUserInterface, which blanks picSignature, so
                    ' it must come last. The controller keeps SignatureData after CloseDevice for
                    ' Save to use.
                    picSignature.Image = mSDC.GetSignatureImage(mSDC.SignatureData, 208, 48)

                    btnSave.Enabled = True
                Case Common.Screen.ButtonTypeEnum.SignatureCancel
                    Dim i As Integer = MsgBox("Cancel button has been pressed. Do you really want to cancel", MsgBoxStyle.YesNo Or MsgBoxStyle.SystemModal, Me.Text)
                    If i = MsgBoxResult.Yes Then
                        ResetUserInterface()

                        picSignature.Image = Nothing

                        btnSave.Enabled = False
                    Else
                        mSDC.ShowScreen(mScreens(mScreenIndex))
                    End If
            End Select

            ' After an OK or a confirmed cancel the device is closed, so this blanks the label.
            ' After navigation it shows the new screen position.
            UpdateDeviceStatus()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the whole cached reference dictionary. It finds the NOTETYPE entry described "System
    ''' Note" and the NOTESUBJECT entry described "Benefits Mailed to Participant", then copies
    ''' their ExternalIds into the two note fields. Zero or several matches leave the fields
    ''' unchanged. Errors are rethrown to Load's handler.
    ''' </summary>
    Private Sub GetSystemNoteTypeSujectValues()

        Dim refData As New LocalReferenceData
        Dim allItems As New ReferenceDictionaryItems
        Dim filteredItems, filteredItems1 As ReferenceDictionaryItems


        filteredItems = New ReferenceDictionaryItems
        filteredItems1 = New ReferenceDictionaryItems
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters

        Try
            refData.GetData(LocalReferenceData.TableEnum.ReferenceDictionary, Mapping.ReferenceDictionaryItemMapping.GetMappings, allItems, Nothing, False)

            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("CATEGORY", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, Me.NotesTypeCategory), DRALENIA.BPDS.DataAccess.ComparerType.And_)
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("DESCRIPTION", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, Me.SysGenNotesType), DRALENIA.BPDS.DataAccess.ComparerType.And_)
            filteredItems = DirectCast(allItems.Search(filters), ReferenceDictionaryItems)


            filters = Nothing
            filters = New DRALENIA.BPDS.DataAccess.Filters


            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("CATEGORY", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, Me.NotesSubjectCategory), DRALENIA.BPDS.DataAccess.ComparerType.And_)

            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("DESCRIPTION", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, Me.SysGenNotesText), DRALENIA.BPDS.DataAccess.ComparerType.And_)

            filteredItems1 = DirectCast(allItems.Search(filters), ReferenceDictionaryItems)

            If filteredItems.Count > 0 Then
                If filteredItems.Count = 1 Then
                    ' The type ExternalId is converted to Int16 for the note's TypeCode, and a
                    ' value that does not convert raises an error.
                    mSysNoteTypeVal = CShort(filteredItems(0).ExternalId)
                End If
            End If
            If filteredItems1.Count > 0 Then
                If filteredItems1.Count = 1 Then
                    mSysNoteSubjectVal = filteredItems1(0).ExternalId
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            refData = Nothing
            allItems = Nothing
            filteredItems = Nothing
            filteredItems1 = Nothing
            filters = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Shared by Save, Cancel, and the SignatureOK and confirmed cancel paths. It drops the
    ''' preview, closes any open device, and lets the user capture again. It leaves Save enabled or
    ''' disabled as it was.
    ''' </summary>
    Private Sub ResetUserInterface()
        picSignature.Image = Nothing
        If Not mSDC Is Nothing Then
            mSDC.CloseDevice()
            UpdateDeviceStatus()
        End If
        btnCapture.Enabled = True
    End Sub

    ''' <summary>
    ''' A non-empty message always wins. Otherwise the label shows the screen position from
    ''' mScreenIndex and mScreens, and it is replaced on the signature prompt. For example, with 3
    ''' screens and index 2 it reads "Displaying 2 of 3 screens. Waiting for input...". The branch
    ''' reads mSDC.IsOpen, so a controller must exist when no message is given.
    ''' </summary>
    Private Sub UpdateDeviceStatus(Optional ByVal msg As String = "")
        If msg.Length > 0 Then
            lblStatus.Text = msg
        Else : If mSDC.IsOpen Then
                lblStatus.Text = "Displaying " & mScreenIndex.ToString & " of " & mScreens.Count.ToString & " screens. Waiting for input..."
                If mScreens(mScreenIndex).ScreenType = Common.Screen.ScreenTypeEnum.SignaturePrompt Then
                    lblStatus.Text = "Waiting for signature..."
                End If
            Else
                lblStatus.Text = ""
            End If
        End If
        ' Forces a repaint so the label appears before the calls that follow the status change.
        Me.Update()
    End Sub

    Private Sub ClearDeviceStatus()
        lblStatus.Text = ""
        Me.Update()
    End Sub

#Region "Properties"
    ''' <summary>
    ''' Read by Load, Capture and Save. A non-null value selects the benefits mode, so it must be
    ''' set before the form loads.
    ''' </summary>
    Public Property FoodInstrumentIssuanceList() As FoodInstrumentIssuanceList
        Get
            Return mFIPrintInfoList
        End Get
        Set(ByVal Value As FoodInstrumentIssuanceList)
            mFIPrintInfoList = Value
        End Set
    End Property

    ''' <summary>
    ''' Used only in the rights mode, where a non-empty value is what makes Load build the tree.
    ''' </summary>
    Public Property ParticipantName() As String
        Get
            Return mParticipantName
        End Get
        Set(ByVal Value As String)
            mParticipantName = Value
        End Set
    End Property

    ''' <summary>
    ''' Used for the household signature lookup in the benefits mode and for the participant line in
    ''' the rights mode.
    ''' </summary>
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    ''' <summary>
    ''' Held as a string and converted with CInt in Save, so in the rights mode it must be numeric.
    ''' </summary>
    Public Property CertificationId() As String
        Get
            Return mCertificationId
        End Get
        Set(ByVal Value As String)
            mCertificationId = Value
        End Set
    End Property

    ''' <summary>
    ''' Set by Save to the object from the last save, or to the rights signature data when no
    ''' issuance list exists. The caller reads it after the dialog closes with OK.
    ''' </summary>
    Public Property Signature() As FoodInstrumentSignature
        Get
            Return mSignature
        End Get
        Set(ByVal Value As FoodInstrumentSignature)
            mSignature = Value
        End Set
    End Property

#End Region

End Class
