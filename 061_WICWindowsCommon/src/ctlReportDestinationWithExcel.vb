''' <summary>
''' A user control that lets the user pick one of four report destinations (screen, printer, PDF or
''' Excel) with radio buttons inside a group box, and reports the choice through OutputDestination.
''' The getter works the choice out again from whichever button is checked each time it is read. The
''' click handlers and the Load handler write to the same backing field. Setting SingleRow calls
''' Align, which lays the buttons out either as a fixed two-by-two grid or as one row whose width
''' depends on the button widths.
''' </summary>
Public Class ctlReportDestinationWithExcel

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()


    End Sub

    Private mOutputDestination As WIC.Reporting.OutputDestination

#Region " Properties "

    Public Property OutputDestination() As WIC.Reporting.OutputDestination
        Get
            ' The buttons are tested in order PDF, printer, Excel, and screen is the fallback, so
            ' the getter returns odScreen when no button is checked. A value stored through the
            ' setter is overwritten here on every read.
            If Me.rdoSaveAsPDF.Checked Then
                mOutputDestination = Reporting.OutputDestination.odPDF
            ElseIf Me.rdoSendToPrinter.Checked Then
                mOutputDestination = Reporting.OutputDestination.odPrinter
            ElseIf Me.rdoSaveasExcel.Checked Then
                mOutputDestination = Reporting.OutputDestination.odExcel
            Else
                mOutputDestination = Reporting.OutputDestination.odScreen
            End If
            Return mOutputDestination
        End Get
        Set(ByVal Value As WIC.Reporting.OutputDestination)
            mOutputDestination = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Set the options to display horizontal or vertical.
    ''' </summary>
    ''' <value>True = horizontal, False = vertical.</value>
#Region "SingleRow"
    ''' <summary>
    ''' Align runs only when this property is assigned. Until then the buttons keep the positions
    ''' they were given in InitializeComponent.
    ''' </summary>
    Private mSingleRow As Boolean = False
    <System.ComponentModel.Bindable(False), _
          System.ComponentModel.Browsable(True), _
          System.ComponentModel.DesignOnly(False), _
          System.ComponentModel.ReadOnly(False), _
          System.ComponentModel.DefaultValue(False), _
          System.ComponentModel.Category("User Defined"), _
          System.ComponentModel.Description("Select false for 2 by 2 radio boxes.")> _
    Public Property SingleRow() As Boolean
        Get
            Return Me.mSingleRow
        End Get
        Set(ByVal Value As Boolean)
            Me.mSingleRow = Value
            ' The layout is recalculated straight away, so changing SingleRow at run time moves
            ' the buttons at once.
            Align()
        End Set
    End Property
#End Region

    Private Sub rdoDisplayOnScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoDisplayOnScreen.Click
        Me.OutputDestination = Reporting.OutputDestination.odScreen
    End Sub


    Private Sub rdoSendToPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSendToPrinter.Click
        Me.OutputDestination = Reporting.OutputDestination.odPrinter
    End Sub


    Private Sub rdoSaveAsPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSaveAsPDF.Click
        Me.OutputDestination = Reporting.OutputDestination.odPDF
    End Sub


    Private Sub ctlReportDestinationWithExcel_ForeColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ForeColorChanged
        ' Make sure that the ForeColor is set for the group box...
        Me.grpReportDestination.ForeColor = Me.ForeColor
        ' and for child controls...
        Dim c As Control
        For Each c In grpReportDestination.Controls
            ' Child buttons always get the system ControlText color, not the control's ForeColor.
            ' Only the group box frame and caption follow the new color.
            c.ForeColor = System.Drawing.SystemColors.ControlText
        Next
    End Sub


    Private Sub ctlReportDestination_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Stores odScreen in the backing field when the control loads.
        Me.OutputDestination = WIC.Reporting.OutputDestination.odScreen
    End Sub

    Private Sub Align()
        ' The grid layout uses fixed coordinates and a fixed 490 by 92 group box, whatever the
        ' button widths are.
        If Not Me.SingleRow Then
            Me.rdoDisplayOnScreen.Location = New Point(56, 24)
            Me.rdoSendToPrinter.Location = New Point(56, 56)
            Me.rdoSaveAsPDF.Location = New Point(248, 24)
            Me.rdoSaveasExcel.Location = New Point(248, 56)
            Me.grpReportDestination.Size = New Size(490, 92)
            Me.Invalidate()
        Else
            ' The row layout places the buttons left to right with a 14 pixel gap before each one.
            ' For example, if every button is 100 wide, they land at x = 14, 128, 242 and 356, and
            ' the group box becomes 470 wide and 60 high.
            Dim margin As Integer = 14
            Dim x As Integer = margin

            rdoDisplayOnScreen.Location = New Point(x, 24)
            x += (rdoDisplayOnScreen.Width + margin)
            Me.rdoSendToPrinter.Location = New Point(x, 24)
            x += (rdoSendToPrinter.Width + margin)
            Me.rdoSaveAsPDF.Location = New Point(x, 24)
            x += (rdoSaveAsPDF.Width + margin)
            Me.rdoSaveasExcel.Location = New Point(x, 24)
            x += (rdoSaveasExcel.Width + margin)
            Me.grpReportDestination.Size = New Size(x, 60)
            Me.Invalidate()
        End If
    End Sub

    Private Sub rdoSaveasExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSaveasExcel.Click
        Me.OutputDestination = WIC.Reporting.OutputDestination.odExcel
    End Sub
End Class
