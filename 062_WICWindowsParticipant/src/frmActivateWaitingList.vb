Option Explicit On 

Imports DRALENIA.BPDS.Windows
Imports WIC.Participant
Imports WIC.Common
Imports WIC.Shared
Imports Wic.CaseloadMgmt

Public Class frmActivateWaitingList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Reports the checkbox state whichever button was pressed, so callers should check for Yes
    ''' first.
    ''' </summary>
    Public ReadOnly Property isActivationNoticeQueued() As Boolean
        Get
            Return chkCreateWaitingListActivationNotification.Checked
        End Get
    End Property

    Private Sub btnYes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYes.Click
        ' Setting DialogResult closes the modal dialog, and the caller then reads Yes and
        ' isActivationNoticeQueued.
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        'Activation notice Creation decision is determined by the checkbox

    End Sub

    Private Sub btnNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.No
    End Sub

    ''' <summary>
    ''' F1 opens the designer's topic in Clinic.chm, found in a help folder beside the application
    ''' directory.
    ''' </summary>
    Private Sub frmActivateWaitingList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Added 8/26/2008
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\Clinic.chm"
    End Sub

End Class
