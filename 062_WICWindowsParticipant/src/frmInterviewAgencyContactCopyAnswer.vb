#Region " Imports "

Imports System
Imports System.Collections.Generic
Imports System.Windows.Forms

#End Region

Public Class frmInterviewAgencyContactCopyAnswer

#Region " Properties "

    ' Previous answers.
    Private mPreviousAnswers As List(Of String)

    ' Selected answer.
    Private mSelectedAnswer As String

    ''' <summary>
    ''' List positions are reused as list box indexes in btnOK_Click, so the list must stay
    ''' unchanged while the dialog is open.
    ''' </summary>
    Public WriteOnly Property PreviousAnswers() As List(Of String)
        Set(ByVal value As List(Of String))
            mPreviousAnswers = value
        End Set
    End Property
    ''' <summary>
    ''' Cancel leaves whatever value the caller set. OK replaces it with the chosen text, or with
    ''' empty text.
    ''' </summary>
    Public Property SelectedAnswer() As String
        Get
            Return mSelectedAnswer
        End Get
        Set(ByVal value As String)
            mSelectedAnswer = value
        End Set
    End Property
#End Region

#Region " Overrides "

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        Try
            MyBase.OnLoad(e)

            ' Add the previous answers.
            If ((Me.mPreviousAnswers IsNot Nothing) AndAlso (Me.mPreviousAnswers.Count > 0)) Then
                Me.lbAnswers.Items.AddRange(mPreviousAnswers.ToArray)

                ' Determine the index for the selected answer.
                Dim index As Integer = -1
                If (Not String.IsNullOrEmpty(Me.SelectedAnswer)) Then
                    ' FindString matches the first item that begins with this text, ignoring case,
                    ' so an exact match is not required.
                    index = Me.lbAnswers.FindString(String.Empty & Me.SelectedAnswer)
                End If

                ' If we found it, select it.
                If ((0 <= index) AndAlso index < Me.lbAnswers.Items.Count) Then
                    Me.lbAnswers.SelectedIndex = index
                ElseIf Me.mPreviousAnswers.Count = 1 Then
                    ' There was only one and it should be selected.
                    Me.lbAnswers.SelectedIndex = 0
                Else
                    ' Its a new answer.
                    Me.lbAnswers.SelectedIndex = -1
                End If
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

#Region " Event Handlers "

    ' This is used to populate the selected answer.
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Try
            ' Capture the selected answer.
            ' If nothing valid is selected, then return an empty answer.
            If ((Me.lbAnswers.SelectedIndex = -1) OrElse (Me.mPreviousAnswers Is Nothing) OrElse (Me.lbAnswers.SelectedIndex >= Me.mPreviousAnswers.Count)) Then
                Me.mSelectedAnswer = String.Empty
            Else
                ' Return the selected answer.
                mSelectedAnswer = String.Empty & mPreviousAnswers.Item(Me.lbAnswers.SelectedIndex)

                ' Clean up the carriage control characters.
                mSelectedAnswer = mSelectedAnswer.Replace(ControlChars.CrLf, ControlChars.Cr)
                ' The CrLf pass must run first, or each CrLf would turn into two breaks. For
                ' example, "a CrLf b Lf c Cr d" ends up as "a CrLf b CrLf c CrLf d".
                mSelectedAnswer = mSelectedAnswer.Replace(ControlChars.Lf, ControlChars.Cr)
                mSelectedAnswer = mSelectedAnswer.Replace(ControlChars.Cr, ControlChars.CrLf)
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
            ' Only the answer taken sets OK (btnOK has no DialogResult of its own), so a failure keeps the
            ' dialog open.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
        End Try
    End Sub

#End Region

End Class
