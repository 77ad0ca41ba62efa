' Builds a report definition for the supplemental summary-statistics report, whose main Data and
' sub-report entries each take one of five DataSets held in instance fields and exposed as
' properties. CreateDefinition reads those properties when it is called and assembles 21 entries
' in three groups of seven sub-report names: suffixed _Clinic, unsuffixed, and suffixed _State.
' The two-argument constructor instead assembles three unsuffixed entries from the DataSets as
' they stand during construction. Both paths set the same Name, ReportPath and main Data source,
' and each replaces SubReportDefinitions with a new collection, so whichever runs last on an
' instance decides which entries exist.
Imports WIC.Common
Imports WIC.Reporting
Imports WIC.Utilities

''' <summary>
''' Supplemental summary built from five data sets set through properties. There are two paths:
''' the parameterless constructor followed by CreateDefinition, or the two-argument constructor.
''' </summary>
Public Class SummaryStatisticsSupplementalDefinition
    Inherits TTXReportDefinition
    Private Shared ReadOnly ReportLocation As String
    ''' <summary>
    ''' Holds the same full path that both builders form as ReportLocation plus the file name.
    ''' Inside CreateDefinition and the two-argument constructor, the identifier ReportName resolves
    ''' to their reportName parameter rather than to this field, because VB names are
    ''' case-insensitive.
    ''' </summary>
    Private Shared ReadOnly ReportName As String

    ''' <summary>
    ''' Runs once per type. Both values are rooted at the application base directory.
    ''' </summary>
    Shared Sub New()
        Dim b As New System.Text.StringBuilder(System.AppDomain.CurrentDomain.BaseDirectory)
        ReportLocation = b.Append("..\Reports\").ToString()
        ReportName = System.AppDomain.CurrentDomain.BaseDirectory + "..\Reports\SummaryStatisticsSupplementalReport.rpt"

    End Sub

    ''' <summary>
    ''' Each data set starts as an empty DataSet, so an unset property gives empty data, not
    ''' Nothing.
    ''' </summary>
    Dim mDsIP As New DataSet
    Dim mDsDPE As New DataSet
    Dim mDsICRiskC As New DataSet
    Dim mDsWomenRiskC As New DataSet
    Dim mDsWCRecFormula As New DataSet

    ''' <summary>
    ''' CreateDefinition reads this for the IncomeProfile entries at all three levels, and the
    ''' two-argument constructor reads it for its one IncomeProfile entry. The setter accepts
    ''' Nothing without a check, and those entries are then handed Nothing.
    ''' </summary>
    Public Property IPData() As DataSet
        Get
            Return Me.mDsIP
        End Get
        Set(ByVal Value As DataSet)
            Me.mDsIP = Value
        End Set
    End Property

    ''' <summary>
    ''' CreateDefinition reads this for nine entries, which are DPEProfile, DPEProfile2 and
    ''' DPEProfile3 in each group. The two-argument constructor reads it only for DPEProfile.
    ''' </summary>
    Public Property DPEData() As DataSet
        Get
            Return Me.mDsDPE
        End Get
        Set(ByVal Value As DataSet)
            Me.mDsDPE = Value
        End Set
    End Property

    ''' <summary>
    ''' CreateDefinition reads this twice: once as the main report Data and once for the ICRCProfile
    ''' entry in each of the three groups. The two-argument constructor uses it only as the main
    ''' Data.
    ''' </summary>
    Public Property ICRiskCData() As DataSet
        Get
            Return Me.mDsICRiskC
        End Get
        Set(ByVal Value As DataSet)
            Me.mDsICRiskC = Value
        End Set
    End Property

    ''' <summary>
    ''' Feeds the WomanRCProfile entries in each group of CreateDefinition and the single
    ''' WomanRCProfile entry of the two-argument constructor.
    ''' </summary>
    Public Property WomenRiskCData() As DataSet
        Get
            Return Me.mDsWomenRiskC
        End Get
        Set(ByVal Value As DataSet)
            Me.mDsWomenRiskC = Value
        End Set
    End Property

    ''' <summary>
    ''' Feeds the WCReceiveFormula entries in each group of CreateDefinition. The two-argument
    ''' constructor does not read this property.
    ''' </summary>
    Public Property WCRecFormulaData() As DataSet
        Get
            Return Me.mDsWCRecFormula
        End Get
        Set(ByVal Value As DataSet)
            Me.mDsWCRecFormula = Value
        End Set
    End Property

    ''' <summary>
    ''' Leaves the definition empty. Call CreateDefinition after setting the data properties.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Reads the data properties at call time, so they must be set first. ICRiskCData is the
    ''' main report data.
    ''' </summary>
    Public Sub CreateDefinition(ByVal reportParameters As IReportParameter(), ByVal reportName As String)
        Try
            ' Nineteen entries are declared here and two more are declared inline further down,
            ' giving the 21 that are added. An entry's level comes from its SubReportName string,
            ' not from its variable name; for example, IncomeProfileCAssignmentSTRpt becomes
            ' IncomeProfile_Clinic.
            Dim PEProfCAssignmentRpt As SubReportDefinition, PEProfile2CAssignmentRpt As SubReportDefinition, PEProfile3CAssignmentRpt As SubReportDefinition
            Dim WCReceiveFormulaCAssignmentRpt As SubReportDefinition, ICRiskCAssignmentRpt As SubReportDefinition
            Dim PEProfCAssignmentStateRpt As SubReportDefinition, PEProfile2CAssignmentStateRpt As SubReportDefinition, PEProfile3CAssignmentStateRpt As SubReportDefinition
            Dim WCReceiveFormulaCAssignmentSTRpt As SubReportDefinition, IncomeProfileCAssignmentSTRpt As SubReportDefinition, ICRiskCAssignmentSTRpt As SubReportDefinition, WomenRiskCAssignmentSTRpt As SubReportDefinition
            Dim PEProfCAssignmentSTRpts As SubReportDefinition, PEProfile2CAssignmentSTRpts As SubReportDefinition, PEProfile3CAssignmentSTRpts As SubReportDefinition
            Dim IncomeProfileCAssignmentSTRpts As SubReportDefinition, ICRiskCAssignmentStateRpt As SubReportDefinition, IncomeProfileCAssignmentStateRpt As SubReportDefinition, WCReceiveFormulaCAssignmentStateRpt As SubReportDefinition
            Dim resourceManager As New WIC.Common.ResourceManager
            Name = "Summary Statistics Supplemental"
            resourceManager = Nothing
            ' Gives the same path as the shared ReportName field. In this method the identifier
            ' ReportName would refer to the reportName parameter instead.
            ReportPath = ReportLocation + "SummaryStatisticsSupplementalReport.rpt"

            Parameters = reportParameters
            ' The main Data is whatever ICRiskCData holds at this moment. That is the initial
            ' empty DataSet if the property was never set, or Nothing if a caller assigned
            ' Nothing.
            Data = Me.ICRiskCData

            ' Clinic-level entries. DPEData feeds three profiles (DPEProfile, DPEProfile2,
            ' DPEProfile3) at every level.
            ICRiskCAssignmentRpt = New SubReportDefinition
            ICRiskCAssignmentRpt.SubReportName = "ICRCProfile_Clinic"
            ICRiskCAssignmentRpt.Data = Me.ICRiskCData

            ' This is the clinic-level WomanRC entry, even though the variable name contains ST.
            Dim WomenRiskCAssignSTRpt As SubReportDefinition = New SubReportDefinition
            WomenRiskCAssignSTRpt.SubReportName = "WomanRCProfile_Clinic"
            WomenRiskCAssignSTRpt.Data = Me.WomenRiskCData

            PEProfCAssignmentRpt = New SubReportDefinition
            PEProfCAssignmentRpt.SubReportName = "DPEProfile_Clinic"
            PEProfCAssignmentRpt.Data = Me.DPEData

            PEProfile2CAssignmentRpt = New SubReportDefinition
            PEProfile2CAssignmentRpt.SubReportName = "DPEProfile2_Clinic"
            PEProfile2CAssignmentRpt.Data = Me.DPEData

            PEProfile3CAssignmentRpt = New SubReportDefinition
            PEProfile3CAssignmentRpt.SubReportName = "DPEProfile3_Clinic"
            PEProfile3CAssignmentRpt.Data = Me.DPEData

            IncomeProfileCAssignmentSTRpt = New SubReportDefinition
            IncomeProfileCAssignmentSTRpt.SubReportName = "IncomeProfile_Clinic"
            IncomeProfileCAssignmentSTRpt.Data = Me.IPData

            WCReceiveFormulaCAssignmentSTRpt = New SubReportDefinition
            WCReceiveFormulaCAssignmentSTRpt.SubReportName = "WCReceiveFormula_Clinic"
            WCReceiveFormulaCAssignmentSTRpt.Data = Me.WCRecFormulaData

            ' Unsuffixed sub-report names, reading the same properties as the clinic entries.
            ICRiskCAssignmentSTRpt = New SubReportDefinition
            ICRiskCAssignmentSTRpt.SubReportName = "ICRCProfile"
            ICRiskCAssignmentSTRpt.Data = Me.ICRiskCData

            WomenRiskCAssignmentSTRpt = New SubReportDefinition
            WomenRiskCAssignmentSTRpt.SubReportName = "WomanRCProfile"
            WomenRiskCAssignmentSTRpt.Data = Me.WomenRiskCData

            PEProfCAssignmentSTRpts = New SubReportDefinition
            PEProfCAssignmentSTRpts.SubReportName = "DPEProfile"
            PEProfCAssignmentSTRpts.Data = Me.DPEData

            PEProfile2CAssignmentSTRpts = New SubReportDefinition
            PEProfile2CAssignmentSTRpts.SubReportName = "DPEProfile2"
            PEProfile2CAssignmentSTRpts.Data = Me.DPEData

            PEProfile3CAssignmentSTRpts = New SubReportDefinition
            PEProfile3CAssignmentSTRpts.SubReportName = "DPEProfile3"
            PEProfile3CAssignmentSTRpts.Data = Me.DPEData

            IncomeProfileCAssignmentSTRpts = New SubReportDefinition
            IncomeProfileCAssignmentSTRpts.SubReportName = "IncomeProfile"
            IncomeProfileCAssignmentSTRpts.Data = Me.IPData

            ' This variable carries the unsuffixed WCReceiveFormula name, while the clinic entry
            ' above went into the variable with the ST suffix.
            WCReceiveFormulaCAssignmentRpt = New SubReportDefinition
            WCReceiveFormulaCAssignmentRpt.SubReportName = "WCReceiveFormula"
            WCReceiveFormulaCAssignmentRpt.Data = Me.WCRecFormulaData

            'State
            ICRiskCAssignmentStateRpt = New SubReportDefinition
            ' State-level entries get the same property values as their clinic counterparts.
            ICRiskCAssignmentStateRpt.SubReportName = "ICRCProfile_State"
            ICRiskCAssignmentStateRpt.Data = Me.ICRiskCData

            Dim WomenRiskCAssignmentStateRpt As SubReportDefinition = New SubReportDefinition
            WomenRiskCAssignmentStateRpt.SubReportName = "WomanRCProfile_State"
            WomenRiskCAssignmentStateRpt.Data = Me.WomenRiskCData

            PEProfCAssignmentStateRpt = New SubReportDefinition
            PEProfCAssignmentStateRpt.SubReportName = "DPEProfile_State"
            PEProfCAssignmentStateRpt.Data = Me.DPEData

            PEProfile2CAssignmentStateRpt = New SubReportDefinition
            PEProfile2CAssignmentStateRpt.SubReportName = "DPEProfile2_State"
            PEProfile2CAssignmentStateRpt.Data = Me.DPEData

            PEProfile3CAssignmentStateRpt = New SubReportDefinition
            PEProfile3CAssignmentStateRpt.SubReportName = "DPEProfile3_State"
            PEProfile3CAssignmentStateRpt.Data = Me.DPEData

            IncomeProfileCAssignmentStateRpt = New SubReportDefinition
            IncomeProfileCAssignmentStateRpt.SubReportName = "IncomeProfile_State"
            IncomeProfileCAssignmentStateRpt.Data = Me.IPData

            WCReceiveFormulaCAssignmentStateRpt = New SubReportDefinition
            WCReceiveFormulaCAssignmentStateRpt.SubReportName = "WCReceiveFormula_State"
            WCReceiveFormulaCAssignmentStateRpt.Data = Me.WCRecFormulaData

            ' A new collection replaces any earlier one, so a repeat call does not duplicate
            ' entries.
            SubReportDefinitions = New SubReportDefinitions()

            ' Entries are added clinic first, then unsuffixed, then state. Each group follows the
            ' same order: ICRC, WomanRC, DPEProfile, DPEProfile2, DPEProfile3, IncomeProfile,
            ' WCReceiveFormula. Entries that read the same property get the same property value,
            ' so DPEData reaches nine of the 21.
            Me.SubReportDefinitions.Add(ICRiskCAssignmentRpt)
            Me.SubReportDefinitions.Add(WomenRiskCAssignSTRpt)
            Me.SubReportDefinitions.Add(PEProfCAssignmentRpt)
            Me.SubReportDefinitions.Add(PEProfile2CAssignmentRpt)
            Me.SubReportDefinitions.Add(PEProfile3CAssignmentRpt)
            Me.SubReportDefinitions.Add(IncomeProfileCAssignmentSTRpt)
            Me.SubReportDefinitions.Add(WCReceiveFormulaCAssignmentSTRpt)
            Me.SubReportDefinitions.Add(ICRiskCAssignmentSTRpt)
            Me.SubReportDefinitions.Add(WomenRiskCAssignmentSTRpt)
            Me.SubReportDefinitions.Add(PEProfCAssignmentSTRpts)
            Me.SubReportDefinitions.Add(PEProfile2CAssignmentSTRpts)
            Me.SubReportDefinitions.Add(PEProfile3CAssignmentSTRpts)
            Me.SubReportDefinitions.Add(IncomeProfileCAssignmentSTRpts)
            Me.SubReportDefinitions.Add(WCReceiveFormulaCAssignmentRpt)
            Me.SubReportDefinitions.Add(ICRiskCAssignmentStateRpt)
            Me.SubReportDefinitions.Add(WomenRiskCAssignmentStateRpt)
            Me.SubReportDefinitions.Add(PEProfCAssignmentStateRpt)
            Me.SubReportDefinitions.Add(PEProfile2CAssignmentStateRpt)
            Me.SubReportDefinitions.Add(PEProfile3CAssignmentStateRpt)
            Me.SubReportDefinitions.Add(IncomeProfileCAssignmentStateRpt)
            Me.SubReportDefinitions.Add(WCReceiveFormulaCAssignmentStateRpt)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds the definition during construction. At this point the properties still hold the
    ''' empty DataSets from the field initializers, because no caller can set them before the
    ''' constructor body runs. Replacing a property later does not change what these entries
    ''' were given.
    ''' </summary>
    Public Sub New(ByVal reportParameters As IReportParameter(), ByVal reportName As String)

        Try
            ' No clinic-level or state-level entries are built here, and no ICRCProfile or
            ' WCReceiveFormula entry either. Those exist only after CreateDefinition runs on this
            ' instance.
            Dim IncomeProfileCAssignmentRpt As SubReportDefinition, PEProfCAssignmentRpt As SubReportDefinition
            Dim resourceManager As New WIC.Common.ResourceManager
            Name = "Summary Statistics Supplemental"
            resourceManager = Nothing
            ' Uses the same name and path as CreateDefinition, so calling CreateDefinition
            ' afterwards changes only the sub-report entries and the data they receive, not the
            ' target file.
            ReportPath = ReportLocation + "SummaryStatisticsSupplementalReport.rpt"

            Parameters = reportParameters
            Data = Me.ICRiskCData

            IncomeProfileCAssignmentRpt = New SubReportDefinition
            ' Uses the unsuffixed name, the same string as the middle group that CreateDefinition
            ' builds.
            IncomeProfileCAssignmentRpt.SubReportName = "IncomeProfile"
            IncomeProfileCAssignmentRpt.Data = Me.IPData

            PEProfCAssignmentRpt = New SubReportDefinition
            PEProfCAssignmentRpt.SubReportName = "DPEProfile"
            PEProfCAssignmentRpt.Data = Me.DPEData

            Dim WomenRiskCAssignmentRpt As SubReportDefinition = New SubReportDefinition
            WomenRiskCAssignmentRpt.SubReportName = "WomanRCProfile"
            WomenRiskCAssignmentRpt.Data = Me.WomenRiskCData

            ' This collection holds only the three entries below, and a later CreateDefinition
            ' call replaces it.
            Me.SubReportDefinitions = New SubReportDefinitions()

            ' The add order here is IncomeProfile, DPEProfile, WomanRCProfile, which is not the
            ' per-group order that CreateDefinition uses.
            Me.SubReportDefinitions.Add(IncomeProfileCAssignmentRpt)
            Me.SubReportDefinitions.Add(PEProfCAssignmentRpt)
            Me.SubReportDefinitions.Add(WomenRiskCAssignmentRpt)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
