' A modal summary dialog that shows the counts from a letter run and lets the user open the
' exception details before closing. The constructor fills the labels and turns missing or
' non-numeric counts into "0". It also derives a total of recorded events and hides the details
' button when the exception count is "0". Opening the details form sets a reviewed flag, which the
' cancel handler checks before it asks the user to confirm closing while exceptions remain
' unreviewed. The worker process list is only stored here and handed on to the exceptions form.
Imports WIC.Windows.Vendor
Imports WIC.Common.HelpIntegration
Namespace Global.WIC.Windows.Vendor
Public Class frmLettersSentSummary
#Region " Member Variables "

    ''' <summary>
    ''' Becomes True once an exceptions form has been created and then disposed; the cancel handler
    ''' reads it.
    ''' </summary>
    Private mExceptionsReviewed As Boolean
    ''' <summary>
    ''' Kept only so it can be passed to the exceptions form.
    ''' </summary>
    Private mWorkerProcesses As List(Of Object)

#End Region

#Region " Properties "
    Private Property ExceptionsReviewed() As Boolean
        Get
            Return mExceptionsReviewed
        End Get
        Set(ByVal value As Boolean)
            mExceptionsReviewed = value
        End Set
    End Property

    Private Property WorkerProcesses() As List(Of Object)
        Get
            Return mWorkerProcesses
        End Get
        Set(ByVal value As List(Of Object))
            mWorkerProcesses = value
        End Set
    End Property
#End Region

#Region " Constructors "
    Public Sub New(ByVal FormIcon As System.Drawing.Icon, ByVal FormText As String, Optional ByVal LetterText As String = Nothing, Optional ByVal Recipients As String = Nothing, Optional ByVal LabelCount As String = Nothing, Optional ByVal EmailCount As String = Nothing, Optional ByVal FaxCount As String = Nothing, Optional ByVal PrintCount As String = Nothing, Optional ByVal ExceptionCount As String = Nothing, Optional ByVal WorkerProcesses As List(Of Object) = Nothing)

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        ' The click sets the result: the Cancel that CancelButton gives btnCancel closed the form under Mono before it.
        btnCancel.DialogResult = System.Windows.Forms.DialogResult.None
        ' With the null-conditional operator, a Nothing icon leaves the form's icon as Nothing
        ' instead of throwing.
        Me.Icon = CType(FormIcon?.Clone(), System.Drawing.Icon)
        Me.Text = FormText
        ' Concatenating with "" shows a Nothing argument as an empty label.
        lblLetterValue.Text = "" & LetterText

        lblRecipientsValue.Text = "" & Recipients

        ' Empty or non-numeric counts show as "0", so the sum below converts numeric text.
        lblLabelsPrintedValue.Text = If(Not String.IsNullOrEmpty(LabelCount) AndAlso IsNumeric(LabelCount), LabelCount, "0")
        lblFaxesSentValue.Text = If(Not String.IsNullOrEmpty(FaxCount) AndAlso IsNumeric(FaxCount), FaxCount, "0")
        lblEmailsSentValue.Text = If(Not String.IsNullOrEmpty(EmailCount) AndAlso IsNumeric(EmailCount), EmailCount, "0")
        lblLettersPrintedValue.Text = If(Not String.IsNullOrEmpty(PrintCount) AndAlso IsNumeric(PrintCount), PrintCount, "0")


        ' Labels are added only when their count differs from letters printed. For example, with
        ' labels 5, letters 5, faxes 2 and emails 3 the total is 0+2+3+5 = 10. With labels 4 and
        ' the rest unchanged it is 4+2+3+5 = 14.
        lblEventsRecordedValue.Text = CType(If(lblLettersPrintedValue.Text <> lblLabelsPrintedValue.Text, lblLabelsPrintedValue.Text, "0"), Integer) + CType(lblFaxesSentValue.Text, Integer) + CType(lblEmailsSentValue.Text, Integer) + CType(lblLettersPrintedValue.Text, Integer)

        lbExceptionsRecordedValue.Text = If(Not String.IsNullOrEmpty(ExceptionCount) AndAlso IsNumeric(ExceptionCount), ExceptionCount, "0")

        Me.WorkerProcesses = WorkerProcesses
        ' The test compares text, not a number, so a count such as "00" still shows the button.
        btnExceptionDetails.Visible = If(lbExceptionsRecordedValue.Text = "0", False, True)
    End Sub

#End Region

#Region " Private Methods "
    Private Function HasExceptionsRecorded() As Boolean
        ' An empty or "0" exception label counts as no exceptions.
        If String.IsNullOrEmpty(lbExceptionsRecordedValue.Text) OrElse lbExceptionsRecordedValue.Text = "0" Then Return False
        Return True
    End Function
#End Region

#Region " Event Methods "
    Private Sub btnShowExceptionDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExceptionDetails.Click
        Dim frmExceptions As frmLettersSentExceptions = Nothing
        Try
            If Not Me.HasExceptionsRecorded Then
                Me.RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "There are no exceptions recorded.", "", "")
            End If
            ' The title is the button caption with the "..." and the "&" mnemonic marker removed.
            frmExceptions = New frmLettersSentExceptions(Me.Icon, btnExceptionDetails.Text.Replace("...", "").Replace("&", ""), Me.WorkerProcesses)
            frmExceptions.ShowDialog()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            If Not frmExceptions Is Nothing Then
                ' This runs in Finally, so the flag is set even when ShowDialog throws, as long as
                ' the form was created.
                mExceptionsReviewed = True
                frmExceptions.Dispose()
                frmExceptions = Nothing
            End If
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' The user is asked to confirm only when exceptions exist and no details form has been
            ' opened.
            If Not Me.ExceptionsReviewed AndAlso Me.HasExceptionsRecorded Then
                ' The prompt is built from the lowercased label captions, with a CR LF line break
                ' between the two sentences.
                If (Me.AskQuestion("You have not reviewed the " & lblExceptionsRecorded.Text.ToLower & "." & Chr(13) & Chr(10) & "Are you sure you want to close the " & lblSummary.Text.ToLower() & "?", Me.Text) = System.Windows.Forms.DialogResult.Yes) Then
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Me.Close()
                Else
                    ' None keeps the form open (the button has no DialogResult of its own: Mono closed the
                    ' modal form as the button set one).
                    Me.DialogResult = System.Windows.Forms.DialogResult.None
                End If
            Else
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Me.Close()
            End If
        Catch ex As Exception
            ' Setting None after an error keeps the dialog open.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub frmLettersSentSummary_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The help file path is the application base directory followed by the path that
            ' GetHelpPath returns.
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & GetHelpPath(MainExecutableEnum.UI, MainExecutableModeEnum.AllModes)
            Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            ' Together with the TopicId navigator, help opens on topic "22300".
            Me.HelpProvider1.SetHelpKeyword(Me, "22300")
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub
#End Region
End Class
End Namespace
