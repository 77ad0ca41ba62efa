''' <summary>
''' Address label options of the notice and report dialogs: whether labels are printed first, on
''' which printer and label stock (Avery4013, Avery5160, Avery5163), from which position on the
''' first sheet, and whether to pause after the labels.
''' </summary>
Public Class ctlAddressLabels

    ''' <summary>
    ''' Raised when Generate Labels First is checked or cleared, after the label options have been
    ''' enabled or disabled to match.
    ''' </summary>
    Public Event WaitingList_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Properties "

    Public ReadOnly Property GenerateLabelsFirst() As Boolean
        Get
            Return chkGenerateLabelsFirst.Checked
        End Get
    End Property

    ''' <summary>
    ''' The chosen label printer; empty when none is chosen.
    ''' </summary>
    Public ReadOnly Property SelectedPrinter() As String
        Get
            If cboLabelPrinters.SelectedIndex = -1 Then Return String.Empty
            Return cboLabelPrinters.Text
        End Get
    End Property

    ''' <summary>
    ''' The chosen label stock by name (e.g. "Avery5160"); empty when none is chosen.
    ''' </summary>
    Public ReadOnly Property LabelType() As String
        Get
            If cboLabelType.SelectedIndex = -1 Then Return String.Empty
            Return CStr(cboLabelType.SelectedValue)
        End Get
    End Property

    ''' <summary>
    ''' Labels on one sheet of the chosen stock; 0 when no stock is chosen.
    ''' </summary>
    Public ReadOnly Property MaxLabelPerSheet() As Integer
        Get
            If LabelType = String.Empty Then Return 0
            Dim settings As New WIC.Common.AddressLabelSettings
            Return settings.GetMaxLablesPerSheet(CType([Enum].Parse(GetType(WIC.Common.AddressLabelSettings.lteLabelTypeEnumType), LabelType), WIC.Common.AddressLabelSettings.lteLabelTypeEnumType))
        End Get
    End Property

    ''' <summary>
    ''' The label on the first sheet to start printing at; 0 when the entry is empty or not a number.
    ''' </summary>
    Public ReadOnly Property StartingLabelPosition() As Integer
        Get
            Dim position As Integer
            If Integer.TryParse(txtStartingLabelPosition.Text.Trim, position) Then Return position
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Whether the starting label position can be entered.
    ''' </summary>
    Public Property IsStartingLabelPosition() As Boolean
        Get
            Return txtStartingLabelPosition.Enabled
        End Get
        Set(ByVal value As Boolean)
            lblStartingLabelPosition.Enabled = value
            txtStartingLabelPosition.Enabled = value
        End Set
    End Property

    Public ReadOnly Property PauseAfterPrintingLabels() As Boolean
        Get
            Return chkPauseAfterGeneratingLabels.Checked
        End Get
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Fills the label printer list with the printers installed on this machine; none is chosen.
    ''' </summary>
    Public Sub LoadPrinters()
        Dim printers As New ArrayList(PrinterInfo.InstalledPrinterNames)
        With cboLabelPrinters
            .BindingContext = New BindingContext
            .DataSource = printers
            .SelectedIndex = -1
        End With
    End Sub

    Private Sub LoadLabelTypes()
        With cboLabelType
            .BindingContext = New BindingContext
            .DataSource = New String() {"Avery4013", "Avery5160", "Avery5163"}
            .SelectedIndex = -1
        End With
    End Sub

#End Region

#Region " Events "

    Private Sub ctlAddressLabels_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer so no printers are read at design time.
        If Not DesignMode Then
            Try
                LoadPrinters()
                LoadLabelTypes()
            Catch ex As Exception
                HandleException(ex)
            End Try
        End If
    End Sub

    Private Sub chkGenerateLabelsFirst_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGenerateLabelsFirst.CheckedChanged
        Dim enable As Boolean = chkGenerateLabelsFirst.Checked

        ' A dialog may empty both lists when the labels are turned off; they are filled again when turned on.
        If enable AndAlso cboLabelType.DataSource Is Nothing AndAlso Not DesignMode Then
            LoadPrinters()
            LoadLabelTypes()
        End If

        lblAddressLabelPrinter.Enabled = enable
        cboLabelPrinters.Enabled = enable
        lblLabelType.Enabled = enable
        cboLabelType.Enabled = enable
        IsStartingLabelPosition = enable
        chkPauseAfterGeneratingLabels.Enabled = enable
        If Not enable Then
            chkPauseAfterGeneratingLabels.Checked = False
        End If

        RaiseEvent WaitingList_CheckedChanged(Me, e)
    End Sub

#End Region

End Class
