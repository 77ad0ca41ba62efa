' Turns report-stage enum values into fixed progress-label texts and builds a progress worker
' whose dialog has a report icon and the title "Generating Report". Several enum members are
' aliases, so they show the label of the member they equal.
Namespace WIC.Common
Public Class BackgroundReportProgressWorker
    Inherits BackgroundProgressWorker

    Enum LabelTextEnum
        GetReportData
        GetReportSummaryData
        SavingExcelData
        SavingExcelFile
        SavingPDFData
        SavingPDFFile
        ''' <summary>
        ''' Aliases take the value of the member named, so OutputMessage equals SavingExcelData (2)
        ''' and shows "Populating Excel with Data".
        ''' </summary>
        OutputMessage = SavingExcelData
        OutputAction = SavingExcelFile
        ExecutingStoredProc = GetReportData
        GeneratingReport = GetReportData
        LoadingDataFromDatabase = GetReportData
        BuildingReportData = GetReportSummaryData
        Retrieving = GetReportData
    End Enum

    Public Sub New()
        ' With no arguments the dialog is requested; the base still omits it when the process is
        ' not interactive.
        Me.New(True)
    End Sub

    Public Sub New(ByVal ShowProgressDialog As Boolean)
        MyBase.New(ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.icrltSystemOutputs, ResourceManager.IconDimension.Default), "Generating Report", ShowProgressDialog)
    End Sub

    Public Overloads Function SetLabel(ByVal Value As LabelTextEnum) As Boolean
        Select Case Value
            Case LabelTextEnum.GetReportData
                Return SetLabel("Retrieving Report Data")
            Case LabelTextEnum.GetReportSummaryData
                Return SetLabel("Retrieving Report Summary Data")
            Case LabelTextEnum.SavingExcelData
                Return SetLabel("Populating Excel with Data")
            Case LabelTextEnum.SavingExcelFile
                Return SetLabel("Saving Excel Data to Disk")
            Case LabelTextEnum.SavingPDFData
                Return SetLabel("Populating PDF with Data")
            Case LabelTextEnum.SavingPDFFile
                Return SetLabel("Saving PDF Data to Disk")
            ' Values outside 0–5 leave the label unchanged and return False, the same result the
            ' base gives when cancelled or idle.
            Case Else
                Return False
        End Select
    End Function

End Class
End Namespace
