' Builds the settings for the breastfeeding summary statistics report from five separate DataSets.
' Each DataSet feeds the main report or subreports at three levels: clinic, unsuffixed and state.
' Callers must create the object, set the five properties, then call CreateDefinition, because the
' data is read only at that moment. Every field starts as an empty DataSet, so a property left
' unset binds empty data rather than Nothing.
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.Utilities

Public Class SummaryStatisticsBreastfeedingDefinition
    Inherits TTXReportDefinition
    Private Shared ReadOnly ReportLocation As String
    Private Shared ReadOnly ReportName As String

    ''' <summary>
    ''' Sets both the Reports folder and a full report path once per application domain;
    ''' CreateDefinition builds its path from ReportLocation.
    ''' </summary>
    Shared Sub New()
        Dim b As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        ReportLocation = b.Append("..\Reports\").ToString()
        ReportName = System.AppDomain.CurrentDomain.BaseDirectory + "..\Reports\SummaryStatisticsBreastfeedingReport.rpt"

    End Sub

    ''' <summary>
    ''' Holds the "ever breastfed" data, which feeds the main report and the BFEver_Clinic, BFEver
    ''' and BFEver_State subreports.
    ''' </summary>
    Dim mDsBFEver As New DataSet
    ''' <summary>
    ''' Feeds the StillBF_Clinic, StillBF and StillBF_State subreports.
    ''' </summary>
    Dim mDsStillBF As New DataSet
    ''' <summary>
    ''' Feeds the BFStop_Clinic, BFStop and BFStop_State subreports.
    ''' </summary>
    Dim mDsBFStop As New DataSet
    ''' <summary>
    ''' Feeds the BFStopReason_Clinic, BFStopReason and BFStopReason_State subreports.
    ''' </summary>
    Dim DsBFStopReason As New DataSet
    ''' <summary>
    ''' Feeds the FormulaIntro_Clinic, FormulaIntro and FormulaIntro_State subreports.
    ''' </summary>
    Dim mDsFormulaIntro As New DataSet

    Public Property BFEverData() As DataSet
        Get
            Return Me.mDsBFEver
        End Get
        Set(ByVal Value As DataSet)
            Me.mDsBFEver = Value
        End Set
    End Property

    Public Property StillBFData() As DataSet
        Get
            Return Me.mDsStillBF
        End Get
        Set(ByVal Value As DataSet)
            Me.mDsStillBF = Value
        End Set
    End Property

    Public Property BFStopData() As DataSet
        Get
            Return Me.mDsBFStop
        End Get
        Set(ByVal Value As DataSet)
            Me.mDsBFStop = Value
        End Set
    End Property

    Public Property BFStopReasonData() As DataSet
        Get
            Return Me.DsBFStopReason
        End Get
        Set(ByVal Value As DataSet)
            Me.DsBFStopReason = Value
        End Set
    End Property

    Public Property FormulaIntroData() As DataSet
        Get
            Return Me.mDsFormulaIntro
        End Get
        Set(ByVal Value As DataSet)
            Me.mDsFormulaIntro = Value
        End Set
    End Property

    ''' <summary>
    ''' Leaves the definition empty; nothing is ready to render until CreateDefinition has run.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Binds the main report and fifteen subreports, five DataSets times three levels, to the
    ''' DataSets held at call time. Each subreport stores the DataSet reference, not a copy.
    ''' Replacing a property afterwards does not reach the subreports, but changing rows in the same
    ''' DataSet does. Calling it again replaces the subreport collection, so entries are never added
    ''' twice.
    ''' </summary>
    Public Sub CreateDefinition(ByVal reportParameters As IReportParameter(), ByVal reportName As String)
        Try
            Dim BFStopReasonAssignSTRpt As SubReportDefinition, FormulaIntroAssignSTRpt As SubReportDefinition, BFStopReasonAssignSTRpts As SubReportDefinition, FormulaIntroSTRpt As SubReportDefinition, FormulaIntroAssignSTRpts As SubReportDefinition
            Dim StillBFAssignClinicrpt As SubReportDefinition, BFEverAssignSTRpt As SubReportDefinition, BFEverAssignClinicrpt As SubReportDefinition
            Dim BFStopReasonRpt As SubReportDefinition, BFEverStateRpt As SubReportDefinition, BFStopStateRpt As SubReportDefinition, BFStopReasonStateRpt As SubReportDefinition, FormulaIntroStateRpt As SubReportDefinition
            Dim resourceManager As New WIC.Common.ResourceManager
            Name = "Summary Statistics Breastfeeding"
            resourceManager = Nothing
            ReportPath = ReportLocation + "SummaryStatisticsBreastfeedingReport.rpt"

            Parameters = reportParameters
            ' The main report shares the BFEver DataSet with three of its subreports.
            Data = Me.BFEverData

            BFEverAssignClinicrpt = New SubReportDefinition
            BFEverAssignClinicrpt.SubReportName = "BFEver_Clinic"
            BFEverAssignClinicrpt.Data = Me.BFEverData

            Dim StillBFAssignSTRpt As SubReportDefinition = New SubReportDefinition
            StillBFAssignSTRpt.SubReportName = "StillBF_Clinic"
            StillBFAssignSTRpt.Data = Me.StillBFData

            BFStopReasonAssignSTRpt = New SubReportDefinition
            BFStopReasonAssignSTRpt.SubReportName = "BFStop_Clinic"
            BFStopReasonAssignSTRpt.Data = Me.BFStopData

            ' The local variable names do not always match their subreport names. This one is
            ' bound to BFStopReason_Clinic, so go by SubReportName when editing.
            FormulaIntroAssignSTRpt = New SubReportDefinition
            FormulaIntroAssignSTRpt.SubReportName = "BFStopReason_Clinic"
            FormulaIntroAssignSTRpt.Data = Me.BFStopReasonData

            FormulaIntroSTRpt = New SubReportDefinition
            FormulaIntroSTRpt.SubReportName = "FormulaIntro_Clinic"
            FormulaIntroSTRpt.Data = Me.FormulaIntroData

            BFEverAssignSTRpt = New SubReportDefinition
            BFEverAssignSTRpt.SubReportName = "BFEver"
            BFEverAssignSTRpt.Data = Me.BFEverData

            StillBFAssignClinicrpt = New SubReportDefinition
            StillBFAssignClinicrpt.SubReportName = "StillBF"
            StillBFAssignClinicrpt.Data = Me.StillBFData

            FormulaIntroAssignSTRpts = New SubReportDefinition
            FormulaIntroAssignSTRpts.SubReportName = "FormulaIntro"
            FormulaIntroAssignSTRpts.Data = Me.FormulaIntroData

            BFStopReasonAssignSTRpts = New SubReportDefinition
            BFStopReasonAssignSTRpts.SubReportName = "BFStop"
            BFStopReasonAssignSTRpts.Data = Me.BFStopData

            BFStopReasonRpt = New SubReportDefinition
            BFStopReasonRpt.SubReportName = "BFStopReason"
            BFStopReasonRpt.Data = Me.BFStopReasonData

            'State
            BFEverStateRpt = New SubReportDefinition
            BFEverStateRpt.SubReportName = "BFEver_State"
            BFEverStateRpt.Data = Me.BFEverData

            Dim StillBFStateRpt As SubReportDefinition = New SubReportDefinition
            StillBFStateRpt.SubReportName = "StillBF_State"
            StillBFStateRpt.Data = Me.StillBFData

            BFStopStateRpt = New SubReportDefinition
            BFStopStateRpt.SubReportName = "BFStop_State"
            BFStopStateRpt.Data = Me.BFStopData

            BFStopReasonStateRpt = New SubReportDefinition
            BFStopReasonStateRpt.SubReportName = "BFStopReason_State"
            BFStopReasonStateRpt.Data = Me.BFStopReasonData

            FormulaIntroStateRpt = New SubReportDefinition
            FormulaIntroStateRpt.SubReportName = "FormulaIntro_State"
            FormulaIntroStateRpt.Data = Me.FormulaIntroData
            ' A new collection is created after every subreport exists and before any Add,
            ' dropping any collection left from an earlier call.
            SubReportDefinitions = New SubReportDefinitions()

            ' All fifteen definitions built above are added exactly once. The order of additions
            ' does not follow their grouping by level, and nothing shown here relies on that
            ' order.
            Me.SubReportDefinitions.Add(FormulaIntroAssignSTRpt)
            Me.SubReportDefinitions.Add(FormulaIntroSTRpt)
            Me.SubReportDefinitions.Add(BFStopReasonRpt)
            Me.SubReportDefinitions.Add(FormulaIntroAssignSTRpts)
            Me.SubReportDefinitions.Add(BFStopReasonStateRpt)
            Me.SubReportDefinitions.Add(FormulaIntroStateRpt)
            Me.SubReportDefinitions.Add(BFEverAssignClinicrpt)
            Me.SubReportDefinitions.Add(StillBFAssignSTRpt)
            Me.SubReportDefinitions.Add(BFStopReasonAssignSTRpt)
            Me.SubReportDefinitions.Add(BFEverAssignSTRpt)
            Me.SubReportDefinitions.Add(StillBFAssignClinicrpt)
            Me.SubReportDefinitions.Add(BFStopReasonAssignSTRpts)
            Me.SubReportDefinitions.Add(BFEverStateRpt)
            Me.SubReportDefinitions.Add(StillBFStateRpt)
            Me.SubReportDefinitions.Add(BFStopStateRpt)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
