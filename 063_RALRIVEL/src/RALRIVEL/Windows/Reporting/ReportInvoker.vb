' Runs report creation for a derived report class, optionally behind a dialog. CreateReport is the
' entry point: in interactive mode it shows the dialog from CreateDialog and goes on only on OK;
' otherwise it goes straight to OnCreateReport. OnCreateReport gets data from GetReportData, takes
' the definition from GetReportDefinition, and passes it to ReportManager.CreateReport, which
' picks the output path. Derived classes supply data by overriding GetReportData, and may replace
' the dialog.
Imports System
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms

Imports RALRIVEL.Reporting
Imports RALRIVEL.Common
Imports RALRIVEL.Shared

Namespace WIC.Windows.Reporting
Public MustInherit Class ReportInvoker
    Inherits WIC.Windows.Common.ReportInvokerBase

#Region "Constructors"
    Public Sub New()
        'nothing
    End Sub


    Public Sub New(ByVal ReportType As CrystalReportTypeEnum)
        Me.New(ReportType, Nothing, False)
    End Sub

    Public Sub New(ByVal ReportType As CrystalReportTypeEnum, ByVal ReportIcon As Icon)
        ' Passing an icon turns on interactive mode; passing Nothing turns it off.
        Me.New(ReportType, ReportIcon, ReportIcon IsNot Nothing)
    End Sub

    Public Sub New(ByVal ReportType As CrystalReportTypeEnum, ByVal ReportIcon As Icon, ByVal UserInteractive As Boolean)
        Me.New()

        Me.ReportType = ReportType
        Me.ReportIcon = ReportIcon
        Me.UserInteractive = UserInteractive
    End Sub
#End Region

#Region "PROTECTED - "
    Protected Overridable Function CreateDialog() As System.Windows.Forms.Form
        Return New WIC.Windows.Common.frmReportDialogBase(Me)
    End Function

    Protected Overridable Function GetReportData(ByVal ReportDialog As System.Windows.Forms.Form) As System.Data.DataSet
        Return Nothing
    End Function
#End Region

#Region "Public"

    Public Overrides Sub CreateReport()
        If MyBase.UserInteractive Then
            Using dlg As System.Windows.Forms.Form = CreateDialog()
                Dim result As DialogResult = DialogResult.OK
                If dlg IsNot Nothing Then
                    ' Cleared before the dialog opens so that data from an earlier run is not
                    ' reused. If CreateDialog returns Nothing, result stays OK and the report is
                    ' created without a dialog.
                    ReportData = Nothing 'force a refresh
                    result = dlg.ShowDialog()
                End If
                If result = DialogResult.OK Then
                    OnCreateReport(dlg)
                End If
            End Using
        Else
            OnCreateReport(Nothing)
        End If
    End Sub


    Protected Overridable Sub OnCreateReport(ByVal ReportDialog As System.Windows.Forms.Form)
        Try

            ' The base GetReportData returns Nothing, so a derived class that does not override it
            ' produces no report.
            ReportData = GetReportData(ReportDialog)


            If ReportData IsNot Nothing Then
                Dim ReportDefinition As WIC.Reporting.TTXReportDefinition = GetReportDefinition()

                If ReportDefinition IsNot Nothing Then

                    ReportManager.CreateReport(ReportDefinition)
                End If
            End If
        Catch ex As Exception
            ' Interactive users get the error through HandleReportException, while non-interactive
            ' callers get it rethrown.
            If MyBase.UserInteractive Then
                WIC.Common.Utilities.HandleReportException(ex)
            Else
                WIC.Common.Utilities.Rethrow(ex)
            End If
        End Try
    End Sub

#End Region

End Class
End Namespace
