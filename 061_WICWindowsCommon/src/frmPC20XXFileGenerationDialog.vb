' Collects a database server, database name, user ID and password, and passes them on to a
' frmGeneratePCFile dialog for PC20XX file generation. On load, the form sets its help context and
' then runs Initialize to set the caption and icon. Clicking OK runs Verify first. If any field is
' blank, Verify throws a FormVerificationException, which goes to HandleException, and the second
' dialog is never opened. If that dialog is cancelled, this form disposes itself; otherwise its
' DialogResult becomes OK.
Imports DRALENIA.BPDS.Common
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.Security.Windows
Imports WIC.Windows.Forms
Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.CaseloadMgmt

Public Class frmPC20XXFileGenerationDialog
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Form Level Variables "

    Private Const TitleText As String = "   PC20XX File Generation"
    Private mResourceManager As ResourceManager
    ''' <summary>
    ''' Holds the rules that fail during the current Verify call; it is cleared at the start of
    ''' every call, so earlier failures never carry over.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mFileName As String
    Private mDatabaseName As String
    Private mUtil As WIC.Common.Utilities

#End Region

#Region " Methods "

    Private Sub Initialize()

        Try
            Me.Text = TitleText

            Dim resources As New ResourceManager
            Me.Icon = resources.GetIcon(4042D)
        Catch ex As System.Exception

            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Each field that is blank after trimming adds one Failed rule. The rule's message is resource
    ''' string 10032 with "{Control Label}" replaced by that field's label text, and it is keyed by
    ''' the control's Tag. If both the server and the password are blank, for example, one exception
    ''' carries two rules.
    ''' </summary>
    Private Sub Verify()
        Try
            mBrokenRules.Clear()
            ClearHalo()
            ' The resource manager is created for each call and released in Finally.
            mResourceManager = New ResourceManager()

            If (txtDatabaseName.Text.Trim() = String.Empty) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Failed, _
                                 mResourceManager.GetString(10032D).Replace("{Control Label}", lblDatabaseName.Text), _
                                 String.Empty, _
                                 CStr(Me.txtDatabaseName.Tag))
            End If

            If (txtDatabasePassword.Text.Trim() = String.Empty) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Failed, _
                                 mResourceManager.GetString(10032D).Replace("{Control Label}", lblDatabasePassword.Text), _
                                 String.Empty, _
                                 CStr(Me.txtDatabasePassword.Tag))
            End If

            If (txtDatabaseServer.Text.Trim() = String.Empty) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Failed, _
                                 mResourceManager.GetString(10032D).Replace("{Control Label}", lblDatabaseServer.Text), _
                                 String.Empty, _
                                 CStr(Me.txtDatabaseServer.Tag))
            End If

            If (txtDatabaseUserId.Text.Trim() = String.Empty) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Failed, _
                                 mResourceManager.GetString(10032D).Replace("{Control Label}", lblDatabaseUserId.Text), _
                                 String.Empty, _
                                 CStr(Me.txtDatabaseUserId.Tag))
            End If

        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        Finally
            mResourceManager = Nothing
            ' The throw sits in Finally, so it still fires after an unexpected error has been
            ' handled in Catch, as long as rules were added before that error.
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub

#End Region

#Region " EventHandlers "

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim frmGeneratePCFile As frmGeneratePCFile = Nothing
        Dim utils As DRALENIA.BPDS.DataAccess.Translator
        Dim uDAUSDADataItems As WIC.CaseloadMgmt.USDADataItems

        Me.Cursor = Cursors.WaitCursor
        Try
            ' A failed check throws before frmGeneratePCFile is created, so the Finally block sees
            ' Nothing and skips Dispose.
            Verify()

            frmGeneratePCFile = New frmGeneratePCFile
            frmGeneratePCFile.ServerName = txtDatabaseServer.Text.Trim
            frmGeneratePCFile.DatabaseName = txtDatabaseName.Text.Trim
            frmGeneratePCFile.UserId = txtDatabaseUserId.Text.Trim
            frmGeneratePCFile.Password = txtDatabasePassword.Text.Trim

            ' Any result other than Cancel counts as success.
            If frmGeneratePCFile.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                Me.Dispose()
            Else
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            End If

        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        Finally
            utils = Nothing
            uDAUSDADataItems = Nothing
            ' The generation dialog is disposed on every path once it exists, whether it
            ' succeeded, was cancelled or threw.
            If frmGeneratePCFile IsNot Nothing Then frmGeneratePCFile.Dispose()
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Cancel disposes the form directly rather than setting a DialogResult.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Dispose()
        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmPC20XXFileGenerationDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The help setup runs outside the Try, so an error here is not passed to HandleException
        ' by this handler.
        HelpProvider1.HelpNamespace = WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.Clinic)
        HelpProvider1.SetHelpKeyword(Me, "SO/PC20XX_File_Generation_SCREEN.htm")

        Try
            'Set the form's caption and default current form mode.
            Initialize()
        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

#End Region

End Class
