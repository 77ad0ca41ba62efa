Imports DRALENIA.BPDS.DataAccess
Imports System.Net
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Windows.Forms
Public Class Form
#Region " Constants "
    Private Const TEXT_SEPERATOR As String = " "
#End Region
#Region "Private Variables"
    Private mSystemExceptionMessage As String = "A system error has occurred," & vbCrLf &
                                            "you may not be able to continue!" & vbCrLf &
                                            "Please contact your administrator!"
    Private mMaskedEditHandlerAdded As Boolean = False
    Private mHalo As Halo
    Private mMoveInProgress As Boolean = False
    Private mResizeInProgress As Boolean = False
    Private mHaloColor As System.Drawing.Color
#End Region

#Region "Protected Variables"
    ' rules object that we can use to put errors in.
    Protected mRulesBroken As New Rules
    Dim mLastUpdated As Date
    Private mClassVersion As String = ""
    Private mFullFormName As String = ""
    Private mActiveControl As Control
#End Region

#Region "Public Properties"
#Region "Form Properties"

    ''' <summary>
    ''' Shadows, not Overrides: code holding a System.Windows.Forms.Form reference reads the base
    ''' Owner and skips this lookup.
    ''' </summary>
    <System.ComponentModel.Description("Gets or sets the form that owns this form.")> _
    Public Overridable Shadows Property Owner() As Form
        Get
            ' GW_OWNER (4) asks Windows for this window's owner. Reading Me.Handle creates the
            ' window handle if it doesn't exist yet.
            Dim hWndOwner As IntPtr = UnsafeNativeMethods.GetWindow(New System.Runtime.InteropServices.HandleRef(Me, Me.Handle), UnsafeNativeMethods.GW_OWNER)
            ' If there is one, get the control (if any) that it corresponds to.
            ' In Windows there is a race condition between the actual ownership
            ' being created and getting an Owner handle to the window we just created,
            ' so call GetWindow directly.  If that fails (or there is no owner relationship)
            ' then there is no owner.
            Try
                If hWndOwner <> IntPtr.Zero Then
                    Dim ctl As System.Windows.Forms.Form = CType(Control.FromHandle(hWndOwner), System.Windows.Forms.Form)
                    ' An owner that is a plain WinForms form, or not a managed window, reads as
                    ' Nothing.
                    If ctl IsNot Nothing AndAlso TypeOf ctl Is Form Then
                        ' Resyncs the managed Owner with the native owner so both agree after this
                        ' read.
                        If MyBase.Owner IsNot ctl Then
                            MyBase.Owner = ctl
                        End If
                        Return CType(MyBase.Owner, Form)
                    End If
                End If
            Catch ex As Exception
                'Do nothing
            End Try
            Return Nothing
        End Get
        Set(ByVal Value As Form)
            MyBase.Owner = Value
        End Set
    End Property

#End Region
    <System.ComponentModel.Editor("System.Drawing.Design.ColorEditor, System.Design", GetType(System.Drawing.Design.UITypeEditor)), System.ComponentModel.CategoryAttribute("Exception Handler"), System.ComponentModel.Description("Specifies the color that will be used to draw the halo around controls.")> Public Overridable Property HaloColor() As System.Drawing.Color
        Get
            Return mHaloColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            mHaloColor = Value
        End Set
    End Property

    <System.ComponentModel.Description("Specifies the text that will be displayed when system exception occur!"), System.ComponentModel.CategoryAttribute("Exception Handler")> Public Property SystemExceptionMessage() As String
        Get
            Return mSystemExceptionMessage
        End Get
        Set(ByVal Value As String)
            mSystemExceptionMessage = Value
        End Set
    End Property

#End Region

#Region "Halo Functions"
    ''' <summary>
    ''' Each haloed control carries a VisibleChanged handler. These are removed before the list is
    ''' cleared, so repeated errors don't stack handlers on the same control.
    ''' </summary>
    Public Sub ClearHalo()
        ' Clear current halo if any.
        If Not (mHalo Is Nothing) Then
            For Each ctrl As Control In mHalo.ControlsToHalo
                Try
                    RemoveHandler ctrl.VisibleChanged, AddressOf HaloedControlVisibleChanged

                Catch ex As Exception

                End Try
            Next

            mHalo.ControlsToHalo.Clear()
            mHalo.Dispose()
            mHalo = Nothing
            Refresh()
        End If
    End Sub
    Public Sub HideHalo()
        Try
            If Not (mHalo Is Nothing) Then
                mHalo.HideControls = True
                mHalo.Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Public Sub UnhideHalo()
        Try
            If Not (mHalo Is Nothing) Then
                mHalo.HideControls = False
                mHalo.Invalidate()
            End If
        Catch ex As Exception
        End Try
    End Sub
    'This function will tell us it the form has a halo or not.
    'this will be useful in case of business object exception.
    Public Function HasHalo() As Boolean
        Try
            If Not (mHalo Is Nothing) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Always throws, so callers need a Try to reach HandleException.
    ''' </summary>
    Public Sub RaiseBusinessException(ByVal level As Rule.LevelTypeEnum, ByVal Message As String, Optional ByVal errorCode As String = "", Optional ByVal Tag As String = "")
        Dim objRule As New Rule(level, Message, errorCode, Tag)
        Dim objRules As New Rules
        objRules.Add(objRule)

        Throw New BusinessObjectException(objRules)
    End Sub
    Public Sub HandleException(ByVal Ex As System.Exception, ByVal TitleText As String)
        ' Clearing first means a new error never leaves halos from the previous one.
        ClearHalo()

        ' Support for Web/SQL state

        Dim blnUsesLocalServers As Boolean

        ' Connection-loss handling (retry or shut down) applies only when this flag is set.
        ' Otherwise web and SQL errors fall through to the generic system message.
        blnUsesLocalServers = WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers

        If TypeOf (Ex) Is System.Net.WebException AndAlso blnUsesLocalServers Then

            ' Detection is by text: any WebException whose message contains "404" or "503" is
            ' treated as the central server being unreachable.
            If Ex.Message.ToString.IndexOf("404") >= 0 _
                Or Ex.Message.ToString.IndexOf("503") >= 0 _
                Then
                HandleWebException(CType(Ex, System.Net.WebException), TitleText)
            Else
                HandleSystemException(Ex, TitleText)
            End If
        ElseIf TypeOf (Ex) Is System.Data.SqlClient.SqlException AndAlso blnUsesLocalServers Then
            ' Case-insensitive text match: any SqlException mentioning a timeout ends the client
            ' through HandleSQLException.
            If Ex.Message.ToUpper.Contains("TIMEOUT") Then
                HandleSQLException(CType(Ex, System.Data.SqlClient.SqlException), TitleText)
            Else
                HandleSystemException(Ex, TitleText)
            End If
        ElseIf TypeOf (Ex) Is BusinessObjectException Then
            HandleBusinessObjectException(CType(Ex, DRALENIA.BPDS.BusinessObjectException), TitleText)
        Else
            HandleSystemException(Ex, TitleText)
        End If

    End Sub


    Private Sub HandleSystemException(ByVal Ex As System.Exception, ByVal TitleText As String)
        Try
            Dim strMessage As String = Ex.Message
            ' ApplicationExceptionNoLogging skips both the local log and the server log, so the
            ' user sees only the exception message, with no reference number.
            If Not TypeOf (Ex) Is WIC.Common.ApplicationExceptionNoLogging Then
                My.Application.Log.WriteException(Ex)
                Dim Incident As Integer = WIC.ServiceAgents.Instance.SystemServicesAgent.SaveExceptionLog(New WIC.Common.ExceptionLog(Ex))

                ' A reference number is shown only when the server returns an incident id above 0.
                If Incident > 0 Then
                    strMessage = strMessage & vbNewLine & vbNewLine & vbNewLine & "The system encountered an unexpected error.  Please report the reference number to the Help Desk."
                    strMessage = strMessage & vbNewLine & "Reference Number: " & CStr(Incident)
                End If
            End If


            MsgBox(strMessage, MsgBoxStyle.Exclamation, TitleText)
        Catch exc As Exception
            'lets not do anything here cause something odd must be happening and we don't want to display more errors to end user.
        End Try
    End Sub
    Public Function FindFirst() As Control
        Dim minTab As Control = Nothing
        For Each cntrl As Control In Controls
            ' Only direct children are scanned, and on a tie the first in collection order wins.
            ' Returns Nothing when the form has no controls.
            If minTab Is Nothing OrElse cntrl.TabIndex < minTab.TabIndex Then
                minTab = cntrl
            End If
        Next
        Return minTab
    End Function

    Public Function FindMessage(ByVal Ctrl As Control, ByRef BusinessObjectEx As BusinessObjectException) As String
        Dim I As Integer
        For I = 0 To BusinessObjectEx.BrokenRules.Count - 1
            ' Tag is propertyName, which is the Tag Field.
            If TypeOf Ctrl.Tag Is String AndAlso BusinessObjectEx.BrokenRules(I).Tag = Ctrl.Tag Then
                Dim str As String = BusinessObjectEx.BrokenRules(I).Message
                ' The rule is removed as it is matched, so each rule is used only once, and a
                ' control with several rules yields one per call. Returning right after RemoveAt
                ' keeps the index shift harmless.
                BusinessObjectEx.BrokenRules.RemoveAt(I)
                Return str
            End If
        Next
        Return ""
    End Function

    Private Sub HandleBusinessObjectException(ByVal BusinessObjectEx As BusinessObjectException, ByVal TitleText As String)
        Dim Ctrl As Control
        Dim FirstTab As Control = Nothing
        Dim msg As String
        Dim alMsgs As New ArrayList
        Dim brokenrules As New SortedList

        ' build sorted list for error controls using Left Top ordering
        FindTaggedControls(Me.Controls, brokenrules, "0")

        ' build message string in sorted order
        Dim i As Integer
        For i = 0 To brokenrules.Count - 1
            Ctrl = CType(brokenrules.GetByIndex(i), Control)
            msg = FindMessage(Ctrl, BusinessObjectEx)
            ' Keeps pulling messages until FindMessage returns "", collecting every rule for this
            ' control. "<NODISPLAY>" hides the text, but the control is still haloed and can still
            ' take focus.
            Do Until msg = ""
                If msg.Equals("<NODISPLAY>") Then
                    msg = ""
                Else
                    alMsgs.Add(msg)
                End If
                If Not HaloColor.Equals(Color.Empty) Then
                    If mHalo Is Nothing Then mHalo = New Halo()
                    mHalo.HaloColor = Me.HaloColor
                    ' One handler is added per matched rule, and the control is added to
                    ' ControlsToHalo just as often. ClearHalo's one RemoveHandler per list entry
                    ' therefore detaches them all. The halo is only built when HaloColor is not
                    ' Color.Empty.
                    mHalo.ControlsToHalo.Add(Ctrl)
                    AddHandler Ctrl.VisibleChanged, AddressOf HaloedControlVisibleChanged
                End If

                ' The string comparison picks the visible control that is highest on screen,
                ' leftmost on ties, to receive focus. Hidden controls still get a halo but never
                ' take focus.
                If (FirstTab Is Nothing AndAlso Ctrl.Visible) OrElse (Ctrl.Visible AndAlso ScreenLocation(Ctrl) < ScreenLocation(FirstTab)) Then
                    FirstTab = Ctrl
                End If

                msg = FindMessage(Ctrl, BusinessObjectEx)
            Loop
        Next
        Dim objRule As Rule
        ' Rules whose tag matched no tagged control, such as those from RaiseBusinessException
        ' with no tag, are listed after the ordered field messages.
        For Each objRule In BusinessObjectEx.BrokenRules
            alMsgs.Add(objRule.Message)
        Next
        If alMsgs.Count > 0 Then
            ' SortMessages only joins the messages, one per line; their order is already set
            ' above.
            MsgBox(SortMessages(alMsgs.ToArray), MsgBoxStyle.Exclamation, TitleText)
            ' handle halo if any
            If Not (mHalo Is Nothing) Then
                mHalo.Location(Me)
                mHalo.ClientSize = ClientSize
                mHalo.Show()
                Me.Activate()
            End If
        End If
        If Not (FirstTab Is Nothing) Then
            FirstTab.Focus()
        End If
        ' We have what we need so Kill our Collections
        alMsgs = Nothing
        brokenrules = Nothing
    End Sub
    Private Sub HandleWebException(ByVal SoapEx As WebException, ByVal TitleText As String)

        Try
            My.Application.Log.WriteException(SoapEx)

            Dim intWebAttempt As Integer = 0

            ' obtain the number of retries from cache.
            Dim intMaxRetries As Integer = WIC.LocalCache.BusinessRules.NumberOfWebRetries
            Dim intTimeBetweenRetries As Integer = WIC.LocalCache.BusinessRules.TimeBetweenWebRetries
            ' Sleeps before each ping on the calling thread, so the window stops responding for up
            ' to NumberOfWebRetries × TimeBetweenWebRetries seconds, e.g. 3 × 10 = 30 s. With zero
            ' or fewer retries, no ping is tried and the client shuts down.
            Do While intWebAttempt < intMaxRetries
                Try
                    Dim SleepTimeSpan As New TimeSpan(0, 0, intTimeBetweenRetries)
                    Threading.Thread.Sleep(SleepTimeSpan)
                    If WIC.ServiceAgents.Instance.SystemServicesAgent.PingWebService Then
                        ' 100 marks a successful ping. It ends the loop and is what the check
                        ' below tests for.
                        intWebAttempt = 100
                    Else
                        intWebAttempt += 1
                    End If
                Catch ex As Exception
                    intWebAttempt += 1
                    ' retry if we can!
                End Try
            Loop

            If intWebAttempt >= 100 Then
                MsgBox("Connection to the state central server was temporarily lost." & vbNewLine &
                          "Return to the previous screen and re-enter any lost data.", MsgBoxStyle.Exclamation, TitleText)
            Else
                MsgBox("Connection to the state central server has been lost." & vbNewLine &
                  "Please contact your supervisor about switching to the local MIMETO server.", MsgBoxStyle.Information, TitleText)
                CloseProcessWindowsByName("ParticipantFolder")
                CloseProcessWindowsByName("ParticipantList")
                CloseProcessWindowsByName("VendorFolder")
                CloseProcessWindowsByName("VendorList")
                ' Exit ends this process with code 0 right after the close requests.
                ' CloseMainWindow only asks the other processes to close and does not wait for
                ' them.
                Environment.Exit(0)

            End If


        Catch ex As Exception
            MsgBox(ex.Message)
            'we should not get here.
        End Try
    End Sub

    Public Sub HandleConnectionExceptionIfNecessary(ByVal Ex As System.Exception, ByVal TitleText As String, ByRef Handled As Boolean)
        ' Matches on the short type name only, so subclasses of these exceptions are not treated
        ' as connection errors, and TheStateUsesLocalMIMETOServers is not checked here. Handled is
        ' only ever set to True, so callers must initialise it.
        Dim strExceptionName As String = Ex.GetType.Name
        Select Case strExceptionName
            Case GetType(System.Net.WebException).Name
                If Ex.Message.ToString.IndexOf("404") >= 0 _
                    Or Ex.Message.ToString.IndexOf("503") >= 0 _
                    Then
                    HandleWebException(CType(Ex, System.Net.WebException), TitleText)
                    Handled = True
                End If
            Case GetType(System.Data.SqlClient.SqlException).Name
                If Ex.Message.ToUpper.Contains("TIMEOUT") Then
                    HandleSQLException(CType(Ex, System.Data.SqlClient.SqlException), TitleText)
                    Handled = True
                End If
        End Select

    End Sub

    Private Sub HandleSQLException(ByVal SQLEx As SqlClient.SqlException, ByVal TitleText As String)

        Try
            My.Application.Log.WriteException(SQLEx)

            Dim intAttempt As Integer = 0

            ' No retry here: a SQL timeout always ends the process after the message.
            MsgBox("Connection to the local MIMETO server has been lost." & vbNewLine &
                      "Please wait and try again later.", MsgBoxStyle.Information, TitleText)
            CloseProcessWindowsByName("ParticipantFolder")
            CloseProcessWindowsByName("ParticipantList")
            CloseProcessWindowsByName("VendorFolder")
            CloseProcessWindowsByName("VendorList")
            Environment.Exit(0)


        Catch ex As Exception
            MsgBox(ex.Message)
            'we should not get here.
        End Try
    End Sub
    Private Sub HaloedControlVisibleChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            mHalo.Invalidate()
        Catch ex As Exception
        End Try
    End Sub
    Private Function SortMessages(ByVal Ctrl As System.Array) As String
        Dim sb As New StringBuilder
        Try
            Dim msg As String
            For Each msg In Ctrl
                sb.Append(msg)
                sb.Append(vbNewLine)
            Next
            SortMessages = sb.ToString
        Finally
            sb = Nothing
        End Try
    End Function

    Private Function FindControlbyTag(ByVal Tag As String, ByVal CtrlCollection As Control.ControlCollection) As Control
        Dim Ctrl As Control
        Dim FoundControl As Control
        For Each Ctrl In CtrlCollection
            If Ctrl.Controls.Count <> 0 Then
                FoundControl = FindControlbyTag(Tag, Ctrl.Controls)
                If Not FoundControl Is Nothing Then
                    Return FoundControl
                End If
            End If

            ' Children are searched first, and a nested match returns at once. A direct match is
            ' kept while the loop goes on, so the last direct match wins. Case-insensitive;
            ' returns Nothing when none match.
            If TypeOf Ctrl.Tag Is String AndAlso CStr(Ctrl.Tag).ToUpper.Equals(Tag.ToUpper) Then
                FindControlbyTag = Ctrl
            End If
        Next
    End Function


    Public Sub FindTaggedControls(ByVal Controls As Object, ByRef TaggedControls As SortedList, ByVal ParentTabIndex As String)
        Dim ctrl As Control
        For Each ctrl In Controls
            If TypeOf ctrl.Tag Is String AndAlso ctrl.Tag <> "" Then
                ' Each key is the parent path, then screen Y and X, then the tag. SortedList
                ' orders keys as strings, so controls come out top to bottom, then left to right,
                ' grouped under each container. A root control at screen (35, 120) tagged "Name"
                ' gets the key "0.01200035.Name". Two tagged controls with the same position and
                ' tag make Add throw.
                TaggedControls.Add(ParentTabIndex + "." + ScreenLocation(ctrl) + "." + CStr(ctrl.Tag), ctrl)
            End If
            If Not (ctrl.Controls.Count = 0) Then
                FindTaggedControls(ctrl.Controls, TaggedControls, ParentTabIndex + "." + ScreenLocation(ctrl))
            End If
        Next ctrl
    End Sub
    Public Function ScreenLocation(ByVal ctrl As Control) As String
        Dim ctrlLocation As Point = ctrl.Parent.PointToScreen(ctrl.Location)
        ' Both values are zero-padded to four digits, so comparing these strings matches comparing
        ' Y, then X, for coordinates 0 to 9999. For example, (35, 120) gives "01200035". Requires
        ' ctrl.Parent to be set.
        Return ctrlLocation.Y.ToString("0000") + ctrlLocation.X.ToString("0000")
    End Function

#End Region

#Region "Private Functions"
    'Handles clicking of tab in data grid
    'It helps to close the open cell and moves to the first cell.
    Private Sub DGTabHandler(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dg As DataGrid = CType(sender, DataGrid)
        Dim currow As DataGridCell = CType(sender, DataGrid).CurrentCell
        ' Keeps the current row and moves to column 0.
        dg.CurrentCell = New DataGridCell(currow.RowNumber, 0)
    End Sub


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub Form_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Wired once per form instance, on first activation. Masked-edit controls added after that
        ' are not hooked.
        If Not DesignMode AndAlso Not mMaskedEditHandlerAdded Then
            AddDgTabHandler(Me)
            mMaskedEditHandlerAdded = True
        End If
    End Sub
    Private Sub MaskedEditHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            ' Late-bound calls: any member missing on sender raises an exception, which the Catch
            ' swallows.
            If sender.gettext(0) = "" OrElse sender.text = "" OrElse sender.gettext(0) = "." Then
                sender.SelectAll()
                sender.InsertMode = True
                sender.SelectionStart = 0
                sender.delete()
            End If
        Catch ex As Exception
            'just finish the method here
        End Try
    End Sub

    Public Sub AddDgTabHandler(ByVal parentCtrl As Control)
        Dim ctrl As Control
        For Each ctrl In parentCtrl.Controls
            ' Matched by full type name string, so that type need not be referenced here. Children
            ' of a matched control are not searched, and promptchar is set late-bound.
            If ctrl.GetType.FullName = "Wic.Windows.Common.UltraMaskedEditControl" Then
                AddHandler ctrl.MouseUp, New System.Windows.Forms.MouseEventHandler(AddressOf MaskedEditHandler)
                CObj(ctrl).promptchar = ""
            ElseIf ctrl.Controls.Count > 0 Then
                AddDgTabHandler(ctrl)
            End If
        Next
    End Sub

    Private Sub MoveonIdle(ByVal sender As Object, ByVal e As EventArgs)
        Try
            mHalo.Location(Me)
            mHalo.Visible = True
            Me.Activate()
        Finally
            ' A new delegate to the same method and target compares equal, so this removes the
            ' handler added in Form_Move.
            RemoveHandler Application.Idle, New System.EventHandler(AddressOf MoveonIdle)
            mMoveInProgress = False
        End Try
    End Sub

    Private Sub ResizeonIdle(ByVal sender As Object, ByVal e As EventArgs)
        Try
            mHalo.ClientSize = Me.ClientSize
            mHalo.Visible = True
            Me.Activate()
        Finally
            RemoveHandler Application.Idle, New System.EventHandler(AddressOf ResizeonIdle)
            mResizeInProgress = False
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub Form_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        If Not DesignMode Then
            If Not (mHalo Is Nothing) Then
                ' The flag keeps a single Idle handler subscribed per burst of Move events;
                ' MoveonIdle removes it and clears the flag.
                If Not mMoveInProgress Then
                    ' Hide halo.
                    If mHalo.Visible Then mHalo.Visible = False
                    ' Delay showing halo till Idle Mode.  Fixes flickering on move.
                    AddHandler Application.Idle, New System.EventHandler(AddressOf MoveonIdle)
                    mMoveInProgress = True
                End If
            End If
        End If
    End Sub

    Private Sub Form_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Not DesignMode Then
            If Not (mHalo Is Nothing) Then
                If Not mResizeInProgress Then
                    mHalo.Visible = False
                    AddHandler Application.Idle, New System.EventHandler(AddressOf ResizeonIdle)
                    mResizeInProgress = True
                End If
            End If
        End If
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub Form_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        If Not DesignMode Then
            If Not (mHalo Is Nothing) Then
                If mHalo.Visible Then
                    mHalo.Visible = False
                End If
            End If
        End If
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' &H6 is WM_ACTIVATE. wParam isn't examined, so while a halo exists it is made visible on
        ' every such message.
        If m.Msg = &H6 Then
            If Not (mHalo Is Nothing) Then
                mHalo.Visible = True
                Me.Focus()
            End If
        End If
        ' &H10 is WM_CLOSE: Windows closes a modal dialog unvalidated and validates only the active control of any other
        ' form; Mono's close validates all its children first, those of hidden pages never loaded among them.
        mModalClose = (m.Msg = &H10)
        MyBase.WndProc(m)
        mModalClose = False
    End Sub

    Private mModalClose As Boolean

    ''' <summary>The validation Mono's close asks for first answers valid for a modal dialog and validates only the
    ''' controls shown of any other form (Mono's Validate of the active control alone does nothing); any other call validates.</summary>
    Public Overrides Function ValidateChildren() As Boolean
        If mModalClose Then
            mModalClose = False
            Return Modal OrElse MyBase.ValidateChildren(ValidationConstraints.Selectable Or ValidationConstraints.Visible)
        End If
        Return MyBase.ValidateChildren()
    End Function

    Public Sub ReDrawHalo()
        If Not (mHalo Is Nothing) Then
            mHalo.Invalidate()
        End If
    End Sub

#End Region 'Invariant Functions

#Region "Form_Events"
    Public Sub New()
        MyBase.New()
    End Sub



    Private Function FormatException(ByVal ex As Exception) As String

        Dim strb As New StringBuilder
        ' {1} and {4} are single spaces. {2} and {3} are the long date and long time, each read
        ' from Now separately.
        strb.AppendFormat("{0}Exception Log Generated On {2} at {3}" & _
                             "{0}{1}" & _
                             "{0}General Information" & _
                             "{0}{4}", _
                                System.Environment.NewLine, _
                                CStr(" "), _
                                CType(System.DateTime.Now, Date).ToLongDateString(), _
                                CStr(System.DateTime.Now.ToLongTimeString()), _
                                CType(" ", String))
        strb.AppendFormat("{0}{1}", System.Environment.NewLine, ex.Message)
        strb.AppendFormat("{0}{0}Stack Trace Information{0}{1}", System.Environment.NewLine, CStr(" "))
        strb.AppendFormat("{0}{1}", System.Environment.NewLine, ex.StackTrace)
        strb.AppendFormat("{0}{0}Inner Exception Information{0}{1}", System.Environment.NewLine, CStr(" "))
        strb.AppendFormat("{0}{1}", System.Environment.NewLine, ex.InnerException)
        Return strb.ToString

    End Function

#End Region

#Region "Public Methods"

    Public Function AskQuestion(ByVal Prompt As String, ByVal Title As String) As DialogResult
        ' Passing Nothing leaves PromptArgs as Nothing, so braces in Prompt are shown as typed
        ' rather than formatted.
        Return AskQuestion(Prompt, Title, Nothing)
    End Function

    Private Function AskQuestion(ByVal Prompt As String, ByVal Title As String, ByVal ParamArray PromptArgs() As String) As DialogResult
        If Not PromptArgs Is Nothing Then
            Prompt = String.Format(Prompt, PromptArgs)
        End If
        ' DefaultButton2 makes No the default. MsgBoxResult Yes and No share their numeric values
        ' (6 and 7) with DialogResult, so the cast maps directly.
        Return CType(MsgBox(Prompt, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Title), DialogResult)
    End Function

    Public Function AskSaveChanges(ByVal Prompt As String, ByVal Title As String) As DialogResult
        Return AskSaveChanges(Prompt, Title, Nothing)
    End Function

    Private Function AskSaveChanges(ByVal Prompt As String, ByVal Title As String, ByVal PromptArgs() As String) As DialogResult
        If Not PromptArgs Is Nothing Then
            Prompt = String.Format(Prompt, PromptArgs)
        End If
        ' OkCancel (1) plus AbortRetryIgnore (2) adds up to 3, the YesNoCancel style, so the box
        ' shows Yes, No and Cancel.
        Return CType(MsgBox(Prompt, MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore, Title), DialogResult)
    End Function

    Public Sub ShowError(ByVal Prompt As String, ByVal Title As String)
        ShowError(Prompt, Title, Nothing)
    End Sub
    Public Sub ShowError(ByVal Prompt As String, ByVal Title As String, ByVal ParamArray PromptArgs() As String)
        If Not PromptArgs Is Nothing Then
            Prompt = String.Format(Prompt, PromptArgs)
        End If
        Dim Ex As System.Exception
        Try
            ' Throwing and catching routes a plain message through the business-rule display path.
            ' With no tag, it lands in the untagged list, and any current halo is cleared.
            RaiseBusinessException(Rule.LevelTypeEnum.Error, Prompt)
        Catch ex2 As System.Exception
            Ex = ex2
            HandleException(Ex, Title)
        End Try
    End Sub

    Protected Sub AddRuleForEditing(ByVal R As WIC.Common.ResourceManager.EditErrorMessagesTypeEnum, _
            ByVal PropertyName As String, Optional ByVal Value0 As String = "", Optional ByVal Value1 As String = "", _
            Optional ByVal CtlDescription As String = "")
        Dim strMsg As String = WIC.Common.ResourceManager.EditStrings(R)
        ' A placeholder is replaced only when its value is non-empty; otherwise it stays in the
        ' text as written. Both casings of the control-label placeholder are handled.
        If Value0.Length > 0 Then
            strMsg = strMsg.Replace("{0}", Value0)
        End If
        If Value1.Length > 0 Then
            strMsg = strMsg.Replace("{1}", Value1)
        End If
        If CtlDescription.Length > 0 Then
            strMsg = strMsg.Replace("{Control Label}", CtlDescription)
        End If
        If CtlDescription.Length > 0 Then
            strMsg = strMsg.Replace("{control label}", CtlDescription)
        End If

        mRulesBroken.Add(Rule.LevelTypeEnum.Error, strMsg, "", PropertyName)
    End Sub

    Protected Sub AddRuleForEditing(ByVal R As WIC.Common.ResourceManager.EditErrorMessagesTypeEnum, _
            ByVal ctlInError As System.Windows.Forms.Control, Optional ByVal Value0 As String = "", Optional ByVal Value1 As String = "", _
            Optional ByVal CtlDescription As String = "")
        ' The control needs a Tag. The tag becomes the rule's property name, which is what
        ' FindMessage matches against.
        AddRuleForEditing(R, ctlInError.Tag.ToString(), Value0, Value1, CtlDescription)
    End Sub

    Public Overridable Overloads Function ShowDialog() As System.Windows.Forms.DialogResult
        Return MyBase.ShowDialog()
    End Function
    Public Overridable Overloads Function ShowDialog(ByVal owner As System.Windows.Forms.IWin32Window) As System.Windows.Forms.DialogResult
        Return MyBase.ShowDialog(owner)
    End Function
    ' A dialog disposed or hidden while it is shown ends as a closed one (Cancel): under Mono a dialog only disposed or
    ' hidden leaves the windows it disabled disabled.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Modal AndAlso DialogResult = System.Windows.Forms.DialogResult.None Then DialogResult = System.Windows.Forms.DialogResult.Cancel
        MyBase.Dispose(disposing)
    End Sub
    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        If Modal AndAlso Not Visible AndAlso DialogResult = System.Windows.Forms.DialogResult.None Then DialogResult = System.Windows.Forms.DialogResult.Cancel
        MyBase.OnVisibleChanged(e)
    End Sub
    ' Windows raises no Closing again for an exit already under way; Mono's Application.Exit called from a Closing handler
    ' (ParticipantList's) raised that form's Closing again without end: a Closing raised within its own is skipped.
    Private mClosing As Boolean
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        If mClosing Then Return
        mClosing = True
        Try
            MyBase.OnClosing(e)
        Finally
            mClosing = False
        End Try
    End Sub
    Public Overridable Overloads Sub Show()
        MyBase.Show()
    End Sub
    Public Overridable Overloads Sub Show(ByVal owner As System.Windows.Forms.IWin32Window)
        MyBase.Show(owner)
    End Sub

    Private Sub CloseProcessWindowsByName(ByVal ProcessName As String)
        Dim processes As Process() = WIC.Common.Utilities.GetProcessesByName(ProcessName)
        For Each proc As Process In processes
            Try
                If proc.Id <> Process.GetCurrentProcess().Id Then
                    proc.CloseMainWindow()
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Sub KillProcessesByName(ByVal ProcessName As String)
        Dim processes As Process() = WIC.Common.Utilities.GetProcessesByName(ProcessName)
        For Each proc As Process In processes
            If proc.Handle <> Me.Handle Then
                proc.Kill()
            End If
        Next
    End Sub

    Private Class UnsafeNativeMethods

        Public Const GW_OWNER As Int32 = 4

        <DllImport("user32.dll", EntryPoint:="GetWindow", ExactSpelling:=True, CharSet:=CharSet.Auto)> _
        Public Shared Function GetWindow(ByVal hWnd As HandleRef, ByVal uCmd As Integer) As IntPtr
        End Function

    End Class


#End Region
#Region "Logout unattended users"
    ''' <summary>
    ''' KeyPreview is set in the designer, so this fires for keystrokes in any child control, not
    ''' just the form.
    ''' </summary>
    Private Sub Form_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Try
            UpdateFile()

        Catch ex As Exception

        End Try

    End Sub


    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            UpdateFile()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Writes the current time to SessionTimeout.txt beside the executing assembly. mLastUpdated is
    ''' per form instance and limits rewrites to at most one per minute.
    ''' </summary>
    Private Sub UpdateFile()
        Try

        Dim Timer As System.DateTime
        Timer = Now

        Dim ipath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        Dim path As String = System.IO.Path.Combine(ipath, "SessionTimeout.txt")

        If Not System.IO.File.Exists(path) Then
            Dim WriteFile As System.IO.StreamWriter
            ' Append mode on a file that doesn't exist yet just creates it. Later writes pass
            ' False to overwrite, so the file holds one timestamp.
            WriteFile = New System.IO.StreamWriter(path, True)
            WriteFile.Write(Now)
            mLastUpdated = Now
            WriteFile.Close()
        End If

        ' A Date compared with Nothing is compared with Date.MinValue, meaning this form hasn't
        ' written yet.
        If mLastUpdated <> Nothing Then
            ' DateDiff counts minute boundaries crossed, not 60-second spans: 10:00:59 to 10:01:00
            ' already gives 1.
            If DateDiff(DateInterval.Minute, mLastUpdated, Timer) >= 1 Then
                ipath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
                path = System.IO.Path.Combine(ipath, "SessionTimeout.txt")
                If System.IO.File.Exists(path) Then
                    Dim WriteFile As System.IO.StreamWriter
                    WriteFile = New System.IO.StreamWriter(path, False)
                    WriteFile.Write(Now)
                    mLastUpdated = Now
                    WriteFile.Close()
                End If
            End If
        ElseIf mLastUpdated = Nothing Then
            ipath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
            path = System.IO.Path.Combine(ipath, "SessionTimeout.txt")
            If System.IO.File.Exists(path) Then
                Dim WriteFile As System.IO.StreamWriter
                WriteFile = New System.IO.StreamWriter(path, False)
                WriteFile.Write(Now)
                mLastUpdated = Now
                WriteFile.Close()
            End If
        End If

        Catch ex As Exception
        End Try
    End Sub
#End Region
    Private Sub Form_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles Me.ControlAdded
        ' Fires for controls added directly to the form; AddHandlers then walks their children.
        AddHandlers(e.Control)
    End Sub

    Private Sub AddHandlers(ByVal ctl As Control)
        'Add your events here
        AddHandler ctl.GotFocus, AddressOf UpdateFile
        If TypeOf ctl Is Button Then
            Dim c As Button = DirectCast(ctl, Button)
            AddHandler c.Click, AddressOf UpdateFile
        ElseIf TypeOf ctl Is ListBox Then
            Dim c As ListBox = DirectCast(ctl, ListBox)
            AddHandler c.SelectedIndexChanged, AddressOf UpdateFile
        ElseIf TypeOf ctl Is ComboBox Then
            Dim c As ComboBox = DirectCast(ctl, ComboBox)
            AddHandler c.SelectedIndexChanged, AddressOf UpdateFile
            AddHandler c.DataSourceChanged, AddressOf ComboBoxDataSourceChanged
        ElseIf TypeOf ctl Is TextBox Then
            Dim c As TextBox = DirectCast(ctl, TextBox)
            AddHandler c.KeyPress, AddressOf UpdateFile
        ElseIf TypeOf ctl Is DataGridView Then
            AddHandler DirectCast(ctl, DataGridView).CellPainting, AddressOf CheckBoxCellPainting
            AddHandler DirectCast(ctl, DataGridView).CellMouseDown, AddressOf CheckBoxCellMouseDown
            AddHandler DirectCast(ctl, DataGridView).CellContentClick, AddressOf CheckBoxCellContentClick
            AddHandler DirectCast(ctl, DataGridView).CellFormatting, AddressOf ComboBoxCellFormatting
            AddHandler DirectCast(ctl, DataGridView).CellValueChanged, AddressOf ComboBoxCellValueChanged
            AddHandler DirectCast(ctl, DataGridView).EditingControlShowing, AddressOf ComboBoxEditingControlShowing
            AddHandler ctl.Validating, AddressOf GridValidating
        ElseIf TypeOf ctl Is NumericUpDown Then
            AddHandler ctl.Validating, AddressOf NumericUpDownValidating
        End If

        For Each child As Control In ctl.Controls
            AddHandlers(child)
        Next
    End Sub

    ''' <summary>
    ''' A check box column whose TrueValue/FalseValue are not Booleans (a 'Y'/'N' column): Mono's check box cell reads
    ''' only a Boolean value (it drew 'Y' unchecked and a click wrote "True"), so the cell is drawn and toggled by them, as
    ''' texts (a Boolean column with TrueValue "True").
    ''' </summary>
    Private Function TrueFalseColumn(ByVal grid As DataGridView, ByVal columnIndex As Integer, ByVal rowIndex As Integer) As DataGridViewCheckBoxColumn
        If rowIndex < 0 OrElse columnIndex < 0 Then Return Nothing
        Dim column As DataGridViewCheckBoxColumn = TryCast(grid.Columns(columnIndex), DataGridViewCheckBoxColumn)
        If column Is Nothing OrElse column.TrueValue Is Nothing OrElse TypeOf column.TrueValue Is Boolean Then Return Nothing
        Return column
    End Function
    ''' <summary>
    ''' A Boolean check box column bound to a Boolean kept as its text ("true", as a DataSet read from XML holds it) or as
    ''' a number (a byte 1) is drawn by that value, as Windows converts it (Mono drew the food items' and the images and
    ''' logos' active ones unchecked).
    ''' </summary>
    Private Sub CheckBoxCellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs)
        Dim grid As DataGridView = DirectCast(sender, DataGridView), checked As Boolean
        Dim column As DataGridViewCheckBoxColumn = TrueFalseColumn(grid, e.ColumnIndex, e.RowIndex)
        If column IsNot Nothing Then
            checked = (e.Value & "" = column.TrueValue & "")
        ElseIf e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse Not TypeOf grid.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn OrElse
               Not If(TypeOf e.Value Is String, Boolean.TryParse(CStr(e.Value), checked), TypeOf e.Value Is Byte OrElse TypeOf e.Value Is Short OrElse TypeOf e.Value Is Integer OrElse TypeOf e.Value Is Long) Then
            Exit Sub
        ElseIf Not TypeOf e.Value Is String Then
            checked = Convert.ToBoolean(e.Value)
        End If
        If e.Handled Then Exit Sub
        e.Paint(e.ClipBounds, e.PaintParts And Not DataGridViewPaintParts.ContentForeground)
        CheckBoxRenderer.DrawCheckBox(e.Graphics, New System.Drawing.Point(e.CellBounds.X + (e.CellBounds.Width - 13) \ 2, e.CellBounds.Y + (e.CellBounds.Height - 13) \ 2), _
            If(checked, System.Windows.Forms.VisualStyles.CheckBoxState.CheckedNormal, System.Windows.Forms.VisualStyles.CheckBoxState.UncheckedNormal))
        e.Handled = True
    End Sub
    ''' <summary>
    ''' A combo box bound to a list selects the list's current position again when the list is reset (a DataTable's
    ''' AcceptChanges), as Windows does (Mono's combo box was left with no item: the base food category limits' criteria
    ''' were blank after a save and Add Row failed).
    ''' </summary>
    Private Sub ComboBoxDataSourceChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim box As ComboBox = DirectCast(sender, ComboBox)
        If box.DataSource Is Nothing OrElse box.BindingContext Is Nothing Then Exit Sub
        Dim manager As CurrencyManager = TryCast(box.BindingContext(box.DataSource), CurrencyManager)
        If manager Is Nothing Then Exit Sub
        AddHandler manager.ListChanged, Sub(list As Object, change As System.ComponentModel.ListChangedEventArgs)
                                            If change.ListChangedType = System.ComponentModel.ListChangedType.Reset AndAlso box.DataSource IsNot Nothing AndAlso box.SelectedIndex = -1 AndAlso manager.Position >= 0 AndAlso manager.Position < box.Items.Count Then box.SelectedIndex = manager.Position
                                        End Sub
    End Sub
    ''' <summary>
    ''' A number typed into a NumericUpDown is taken on leaving it, as Windows does (Mono's NumericUpDown kept its old
    ''' Value: a configuration group's typed certifications of history were saved as 0).
    ''' </summary>
    Private Sub NumericUpDownValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim box As NumericUpDown = DirectCast(sender, NumericUpDown), typed As Decimal
        If Decimal.TryParse(box.Text, typed) Then box.Value = Math.Max(box.Minimum, Math.Min(box.Maximum, typed))
    End Sub
    ''' <summary>
    ''' Leaving a grid commits the edit of its current cell and ends the bound row's edit, as the .NET grid does (Mono's
    ''' IsCurrentRowDirty is never set, so the row stayed in edit and the violation types' OK dropped a classification
    ''' picked).
    ''' </summary>
    Private Sub GridValidating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim grid As DataGridView = DirectCast(sender, DataGridView)
        If grid.IsCurrentCellInEditMode AndAlso Not grid.EndEdit() Then Exit Sub
        If grid.CurrentRow IsNot Nothing AndAlso grid.CurrentCellAddress.Y <> grid.NewRowIndex AndAlso TypeOf grid.CurrentRow.DataBoundItem Is System.ComponentModel.IEditableObject Then DirectCast(grid.CurrentRow.DataBoundItem, System.ComponentModel.IEditableObject).EndEdit()
    End Sub
    ''' <summary>
    ''' A click toggles the value the cell had when it was pressed, as the .NET cell does before the window's
    ''' CellContentClick handlers run (a handler that writes the new value into the bound row was undone).
    ''' </summary>
    Private Sub CheckBoxCellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        Dim grid As DataGridView = DirectCast(sender, DataGridView)
        Dim column As DataGridViewCheckBoxColumn = TrueFalseColumn(grid, e.ColumnIndex, e.RowIndex)
        If column Is Nothing OrElse grid(e.ColumnIndex, e.RowIndex).ReadOnly Then Exit Sub
        grid.CancelEdit()
        Dim value As Object = If(mCheckBoxPressed.Equals(New System.Drawing.Point(e.ColumnIndex, e.RowIndex)), mCheckBoxPressedValue, grid(e.ColumnIndex, e.RowIndex).Value)
        grid(e.ColumnIndex, e.RowIndex).Value = If(value & "" = column.TrueValue & "", column.FalseValue, column.TrueValue)
        mCheckBoxPressed = New System.Drawing.Point(-1, -1)
    End Sub
    Private Sub CheckBoxCellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs)
        If TrueFalseColumn(DirectCast(sender, DataGridView), e.ColumnIndex, e.RowIndex) Is Nothing Then Exit Sub
        mCheckBoxPressed = New System.Drawing.Point(e.ColumnIndex, e.RowIndex)
        mCheckBoxPressedValue = DirectCast(sender, DataGridView)(e.ColumnIndex, e.RowIndex).Value
    End Sub
    Private mCheckBoxPressed As New System.Drawing.Point(-1, -1)
    Private mCheckBoxPressedValue As Object

    ''' <summary>
    ''' A combo box column listing items by its DisplayMember and keeping their ValueMember: Mono's combo box cell shows
    ''' the value kept (an id) and keeps the text chosen, so the cell shows the text of its value's item and a text
    ''' chosen is kept as its item's value. The member of the column's item whose other member is the value given.
    ''' </summary>
    Private Function ComboBoxItemMember(ByVal grid As DataGridView, ByVal columnIndex As Integer, ByVal value As Object, ByVal member As String, ByVal otherMember As String) As Object
        Dim column As DataGridViewComboBoxColumn = TryCast(If(columnIndex < 0, Nothing, grid.Columns(columnIndex)), DataGridViewComboBoxColumn)
        If column Is Nothing OrElse column.DataSource Is Nothing OrElse String.IsNullOrEmpty(column.ValueMember) OrElse String.IsNullOrEmpty(column.DisplayMember) OrElse value Is Nothing OrElse IsDBNull(value) Then Return Nothing
        For Each item As Object In CType(ListBindingHelper.GetList(column.DataSource), IEnumerable)
            Dim properties As System.ComponentModel.PropertyDescriptorCollection = System.ComponentModel.TypeDescriptor.GetProperties(item)
            If CStr(properties(If(otherMember = "Value", column.ValueMember, column.DisplayMember)).GetValue(item) & "") = CStr(value & "") Then Return properties(If(member = "Value", column.ValueMember, column.DisplayMember)).GetValue(item)
        Next
        Return Nothing
    End Function
    Private Sub ComboBoxCellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
        Dim text As Object = ComboBoxItemMember(DirectCast(sender, DataGridView), e.ColumnIndex, e.Value, "Display", "Value")
        If e.RowIndex < 0 OrElse text Is Nothing Then Exit Sub
        e.Value = text
        e.FormattingApplied = True
    End Sub
    ''' <summary>
    ''' Mono commits a combo box cell's text, which a column of ids of another type (a number) does not take, so the cell
    ''' stayed in edit: the value of the item chosen is kept at once and the edit ended, keys going to the grid again. Mono's
    ''' CancelEdit tells no end of the edit: the grid and its window are told of it as of a choice committed. Mono's
    ''' IsCurrentRowDirty is never set, so a window ending the row's edit at the end of a cell's did not: the bound row
    ''' chosen for is ended, changed.
    ''' </summary>
    Private Sub ComboBoxEditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs)
        If Not TypeOf e.Control Is DataGridViewComboBoxEditingControl Then Exit Sub
        RemoveHandler DirectCast(e.Control, ComboBox).SelectionChangeCommitted, AddressOf ComboBoxChosen
        AddHandler DirectCast(e.Control, ComboBox).SelectionChangeCommitted, AddressOf ComboBoxChosen
    End Sub
    Private Sub ComboBoxChosen(ByVal sender As Object, ByVal e As EventArgs)
        Dim editor As DataGridViewComboBoxEditingControl = DirectCast(sender, DataGridViewComboBoxEditingControl)
        Dim grid As DataGridView = editor.EditingControlDataGridView
        If editor.DataSource Is Nothing OrElse String.IsNullOrEmpty(editor.ValueMember) OrElse editor.SelectedValue Is Nothing OrElse grid.CurrentCellAddress.Y = grid.NewRowIndex Then Exit Sub
        grid.CurrentCell.Value = editor.SelectedValue
        grid.CancelEdit()
        If TypeOf grid.CurrentRow.DataBoundItem Is System.ComponentModel.IEditableObject Then DirectCast(grid.CurrentRow.DataBoundItem, System.ComponentModel.IEditableObject).EndEdit()
        GetType(DataGridView).GetMethod("OnCellEndEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, New Object() {New DataGridViewCellEventArgs(grid.CurrentCellAddress.X, grid.CurrentCellAddress.Y)})
        grid.Focus()
    End Sub
    Private Sub ComboBoxCellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        If e.RowIndex < 0 Then Exit Sub
        Dim grid As DataGridView = DirectCast(sender, DataGridView)
        Dim chosen As Object = grid(e.ColumnIndex, e.RowIndex).Value
        If ComboBoxItemMember(grid, e.ColumnIndex, chosen, "Value", "Value") IsNot Nothing Then Exit Sub
        Dim value As Object = ComboBoxItemMember(grid, e.ColumnIndex, chosen, "Value", "Display")
        If value IsNot Nothing Then grid(e.ColumnIndex, e.RowIndex).Value = value
    End Sub

    ''' <summary>
    ''' Empty hook for derived forms to override.
    ''' </summary>
    Public Overridable Sub HandleRequestFromChild()

    End Sub

    ''' <summary>
    ''' Pair with RestoreFocus, which brings the form to the front and refocuses the saved control.
    ''' </summary>
    Public Sub SaveFocus()
        mActiveControl = Me.ActiveControl
    End Sub

    Public Sub RestoreFocus()
        Try
            Me.BringToFront()
            Me.Focus()
            If Not mActiveControl Is Nothing Then
                mActiveControl.Focus()
            End If
        Catch ex As Exception

        End Try

    End Sub
End Class 'Form
End Namespace
