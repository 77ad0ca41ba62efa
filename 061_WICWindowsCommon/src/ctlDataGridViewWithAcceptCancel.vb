#Region "Namespaces"

Imports System.Windows.Forms

#End Region

''' -----------------------------------------------------------------------------
''' <summary>
''' DataGridView control that supports enter and escape functions
''' </summary>
''' <remarks>
''' </remarks>
''' -----------------------------------------------------------------------------
Public Class ctlDataGridViewWithAcceptCancel
    Inherits DataGridView

#Region " Public Events "
    ''' <summary>
    ''' Raised for Enter and Escape whether or not AutoClickEnterAndEscape is set, and before any
    ''' form button is clicked.
    ''' </summary>
    Public Event EnterPressed()
    Public Event EscapePressed()

#End Region

#Region " Members "
    ''' <summary>
    ''' Gets or sets a flag indicating if the Enter and Escape keys automatically click the respective
    ''' accept and cancel buttons on the form
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ''' 
    Private mAutoClickEnterAndEscape As Boolean = True
    Public Property AutoClickEnterAndEscape() As Boolean
        Get
            Return mAutoClickEnterAndEscape
        End Get
        Set(ByVal value As Boolean)
            ' When False, only the events are raised and the form's buttons are not clicked.
            mAutoClickEnterAndEscape = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The ProcessCmd key captures the Enter and Escape key presses,
    ''' allowing these to function as Accept and Cancel on the form, even though
    ''' within a grid itself.  this method bubbles up through the control chain until it
    ''' encounters a parent control that is derived from the form class
    ''' </summary>
    ''' <param name="msg"></param>
    ''' <param name="keyData"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' keyData includes modifiers, so Shift+Enter or Ctrl+Escape matches neither case.
        Select Case keyData
            Case Keys.Enter
                RaiseEvent EnterPressed()
                If mAutoClickEnterAndEscape Then
                    AcceptForm()
                End If
            Case Keys.Escape
                RaiseEvent EscapePressed()
                If mAutoClickEnterAndEscape Then
                    CancelForm()
                End If
        End Select

        ' The base grid still processes the key after the form button is clicked, so the grid's
        ' own Enter and Escape handling also runs.
        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' cancel the first parent form found
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Private Sub CancelForm()

        Dim ctrl As Control
        Dim pform As Form

        Try

            ' The walk stops at the first control that is a form, however deeply its type is
            ' derived.
            ctrl = Me.Parent
            While ctrl IsNot Nothing
                'find the first parent form
                If TypeOf ctrl Is Form Then
                    pform = CType(ctrl, Form)

                    ' A disposed form, or one without a cancel button, gets no click, but the walk
                    ' still stops there.
                    If Not pform.IsDisposed AndAlso pform.CancelButton IsNot Nothing Then
                        pform.CancelButton.PerformClick()
                    End If
                    Exit While
                End If
                ctrl = ctrl.Parent

            End While

        Catch ex As Exception
            'errors from the button's click handler are passed on
            ' to the caller
            Throw
        End Try

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' accept the first parent form found
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Private Sub AcceptForm()

        Dim ctrl As Control
        Dim pform As Form

        Try
            ctrl = Me.Parent
            While ctrl IsNot Nothing
                'find the first parent form
                If TypeOf ctrl Is Form Then
                    pform = CType(ctrl, Form)

                    ' A disposed form, or one without an accept button, gets no click, but the
                    ' walk still stops there.
                    If Not pform.IsDisposed AndAlso pform.AcceptButton IsNot Nothing Then
                        pform.AcceptButton.PerformClick()
                    End If
                    Exit While
                End If
                ctrl = ctrl.Parent

            End While

        Catch ex As Exception
            'errors from the button's click handler are passed on
            ' to the caller
            Throw
        End Try

    End Sub

End Class
