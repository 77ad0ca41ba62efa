''' <summary>
''' Exports the dataset to a file with the given locked columns and rows, showing progress on
''' ProgressBar1. Load only starts a timer, and the first tick runs the export, reports any error,
''' and then closes the form.
''' </summary>
Public Class frmExportExcel
    Private mds As DataSet
    Private mColumnsToLock() As String
    Private mRowNumsToLock() As Integer
    Private mFileName As String
    Private mbOpen As Boolean

    Public Sub New(ByVal ds As DataSet, ByVal ColumnsToLock() As String, ByVal RowNumsToLock() As Integer, ByVal FileName As String, ByRef bOpen As Boolean)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.mds = ds
        Me.mColumnsToLock = ColumnsToLock
        Me.mRowNumsToLock = RowNumsToLock
        Me.mFileName = FileName
        Me.mbOpen = bOpen
    End Sub

    Private Sub frmExportExcel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The short delay lets the form finish loading and appear before the export starts.
        Timer1.Interval = 50
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' Disabling the timer first means the export runs only once.
            Timer1.Enabled = False
            Dim ExcelUtil As New DatasetExcelConversion
            ExcelUtil.ConvertDataSetToFile(mds, mColumnsToLock, mRowNumsToLock, mFileName, False, ProgressBar1)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ' Closing in Finally shuts the form after both success and failure.
            Me.Close()
        End Try
    End Sub
End Class
