' Report dialog that adds a notice type choice to the date-range dialog; it reads the chosen type
' from a control and passes OK handling to the base dialog.
Imports System.Windows.Forms
Imports WIC.Business.Objects
Imports WIC.Shared
Imports WIC.Database.Shared
Imports WIC.Messages
Imports WIC.Data.Config

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Maintainability", "CA1506:AvoidExcessiveClassCoupling")> _
Public Class frmReportDialogWithAddressLabels
    Inherits frmReportDialogWithDateRange

    ''' <summary>
    ''' Starts False and is only stored and returned by the property below within this class.
    ''' </summary>
    Private mIsReportNoticeTypeVisible As Boolean = False

    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public ReadOnly Property NoticeType() As NoticeTypeEnumType
        Get
            ' Reads the control's current selection each time, so the value follows the user's
            ' choice.
            Return CtlNoticeType.getSelectedTypeId
        End Get
    End Property

    Public Property IsReportNoticeTypeVisible() As Boolean
        Get
            Return mIsReportNoticeTypeVisible
        End Get

        Set(ByVal value As Boolean)
            mIsReportNoticeTypeVisible = value
        End Set
    End Property

    Public Overrides Sub OnCancel_Click()

    End Sub

    Public Overrides Sub OnOK_Click()
        MyBase.OnOK_Click()

    End Sub

    ''' <summary>
    ''' Overriding with an empty body means this dialog runs no checks of its own here.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub
End Class
