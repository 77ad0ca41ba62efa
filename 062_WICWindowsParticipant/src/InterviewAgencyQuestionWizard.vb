' Drives a two-page question wizard that shares one InterviewAgencyPackage. ShowDialog loops on
' the result of the last page until a page returns OK or Cancel. The first pass and any No result
' open page 1, and a Yes result opens page 2. Both pages get the same package object and a clone
' of this control's icon. Page 2's PreviousSelected value is kept and handed to the next page 1 as
' its ReloadDropdowns option.
Imports System.ComponentModel
Imports WIC.Participant
Imports WIC.Windows.Common

Public Class InterviewAgencyQuestionWizard
    Inherits BaseUserControl
    Implements IInterviewAgencyPackage

    Private mIcon As Icon
    Private mPackage As InterviewAgencyPackage
    ''' <summary>
    ''' Set from page 2's PreviousSelected when that page closes, so it stays False until page 2 has
    ''' been shown once.
    ''' </summary>
    Private mPreviousSelected As Boolean

    <Bindable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)>
    Public Property Icon As Icon
        Get
            Return mIcon
        End Get

        Set(ByVal Value As Icon)
            mIcon = Value
        End Set
    End Property

    Public Property Package() As InterviewAgencyPackage Implements IInterviewAgencyPackage.Package
        Get
            ' Created on first read, so the pages always receive a package object even if none was
            ' assigned.
            If mPackage Is Nothing Then
                mPackage = New InterviewAgencyPackage()
            End If
            Return mPackage
        End Get

        Set(Value As InterviewAgencyPackage)
            mPackage = Value
        End Set
    End Property

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        Try
            ' Exceptions raised during base text-change handling go to HandleException instead of
            ' propagating.
            Call MyBase.OnTextChanged(e)
        Catch ex As Exception
            Call HandleException(ex)
        End Try
    End Sub

    Private Function ShowPage1() As DialogResult
        Try
            ' The wait cursor is reset in Finally, whether the page closes normally or throws.
            Cursor = Cursors.WaitCursor

            Using lDialog As New frmInterviewAgencyQuestionWizard1(Text & " (Page 1)", Me.FeatureType, Me.Mode)
                lDialog.Icon = Icon.Clone()
                lDialog.Package = Me.Package
                ' Page 1 reloads its dropdowns only when the last page 2 reported
                ' PreviousSelected.
                lDialog.Options.ReloadDropdowns = mPreviousSelected
                Return lDialog.ShowDialog()
            End Using

        Finally
            Cursor = Cursors.Default
        End Try
    End Function

    Private Function ShowPage2() As DialogResult
        Cursor = Cursors.WaitCursor
        With New frmInterviewAgencyQuestionWizard2(Text & " (Page 2)", Me.FeatureType, Me.Mode)
            Try
                .Icon = Icon.Clone()
                .Package = Package
                Return .ShowDialog()
            Finally
                ' Read in Finally and before Dispose, so the flag is captured whatever the dialog
                ' returned and while the form still exists.
                mPreviousSelected = .PreviousSelected
                Cursor = Cursors.Default
                .Dispose()
            End Try
        End With
    End Function

    Public Function ShowDialog() As DialogResult
        Dim lDialogResult As DialogResult = DialogResult.None
        ' Example: None shows page 1; page 1 returns Yes, which shows page 2; page 2 returns No,
        ' which shows page 1 again; page 1 returns OK, which ends the loop and returns OK.
        While (lDialogResult <> DialogResult.OK) AndAlso (lDialogResult <> DialogResult.Cancel)
            Select Case lDialogResult
                Case DialogResult.None, DialogResult.No
                    lDialogResult = ShowPage1()
                Case DialogResult.Yes
                    lDialogResult = ShowPage2()
            End Select
        End While
        Return lDialogResult
    End Function

    Protected Overrides Sub Dispose(disposing As Boolean)
        ' Base cleanup runs first; the icon is then disposed and set to Nothing, so a repeated
        ' Dispose call skips it.
        MyBase.Dispose(disposing)
        If mIcon IsNot Nothing Then
            mIcon.Dispose()
            mIcon = Nothing
        End If
    End Sub
End Class
