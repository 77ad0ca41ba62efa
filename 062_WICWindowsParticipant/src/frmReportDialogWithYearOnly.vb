''' <summary>
''' Report dialog asking for one year (this year by default), with the report destination of its
''' base.
''' </summary>
Public Class frmReportDialogWithYearOnly

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        nudYear.Value = Date.Today.Year
    End Sub

    ''' <summary>
    ''' The chosen year.
    ''' </summary>
    Public ReadOnly Property SelectedYear() As Integer
        Get
            Return CInt(nudYear.Value)
        End Get
    End Property

End Class
