' Turns an executable file name and a mode string into a relative .chm help path and an icon
' locator, and holds the help topic ids for each screen. The strings come from the caller or, for
' the help lookup called without arguments, from the current process's command line. They are
' trimmed and upper-cased, mapped to MainExecutableEnum and MainExecutableModeEnum, and then
' passed to the enum overloads, which hold the actual tables. The alias members in both enums only
' share values with the primary members, so only those primary values reach the Select Case
' tables. All members are Shared and keep no state between calls.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace WIC.Common
''' <summary>
''' Maps the running tool and its mode to a help file and an icon, and holds the help topic
''' identifiers for each screen.
''' </summary>
Public Class HelpIntegration

#Region " Enums "

    ''' <summary>Help topic ids of the main windows.</summary>
    Public Enum MainTopicEnum
        Vendor = 10000
    End Enum

    ''' <summary>
    ''' One value per tool. Some tools ship under two executable names that share one value, such as
    ''' the folder and list forms of the participant and vendor tools.
    ''' </summary>
    Public Enum MainExecutableEnum
        ''' <summary>
        ''' ParticipantList is the first member, so it has value 0, the enum's default. An
        ''' uninitialised MainExecutableEnum therefore means the participant tool, which is also
        ''' what GetMainExecutable returns for an unknown name.
        ''' </summary>
        ParticipantList
        DataSync
        DirectDistribution
        FinancialManagement
        ManagementConsole
        ReferenceUtility
        ReportGenerator
        ScheduleJobAdministration
        SystemAdministration
        VendorList
        ''' <summary>
        ''' The eleven members from ParticipantList to here take the values 0 to 10. Every member
        ''' below is assigned one of them, so the enum holds no value beyond 10.
        ''' </summary>
        WicOutreachLoanerProgram
        ''' <summary>
        ''' Each alias has the same underlying value as its target, so a Select Case over this enum
        ''' sends it to the target's Case. Enum.ToString on such a value may return any of the names
        ''' that share it. GetMainExecutable never produces a value from these alias names; it
        ''' matches file names only.
        ''' </summary>
        WIC = ParticipantList
        WicClient = ParticipantList
        WBWIC = ParticipantList
        WBLOCAL = ParticipantList
        WICLocalClinicMain = ParticipantList
        meWICData = ParticipantList
        SO = ParticipantList
        VIC = FinancialManagement
        AFS_EXE = FinancialManagement
        Banking = FinancialManagement
        BPDSFISvc = FinancialManagement
        WICTOOLS = ScheduleJobAdministration
        WinWIC = ParticipantList
        WICHealthOffice = ParticipantList
        DTHelp = ParticipantList
        BreastfeedingManagerCore = ParticipantList
        Windows = ParticipantList
        WicManager = ParticipantList
        Offline = VendorList
        Agency = ParticipantList
        Clinic = ParticipantList
        ClinicHelp = ParticipantList
        Compliance = ParticipantList
        DRALENIA = ParticipantList
        Desktop = ParticipantList
        FolderExe = ParticipantList
        IWIC = ParticipantList
        MIS = ParticipantList
        PRISM = ParticipantList
        Participant = ParticipantList
        ParticipantExe = ParticipantList
        RemoteWIC = ParticipantList
        SiteOperations = ParticipantList
        Standard = ParticipantList
        StateOffice = ParticipantList
        WIC32 = ParticipantList
        WICAGENCY = ParticipantList
        WICBusinessSuite = ParticipantList
        WICLocal = ParticipantList
        WICMain = ParticipantList
        WICSTATE = ParticipantList
        WICStateOffice = ParticipantList
        WICWEB = ParticipantList
        WICWINDOWS_CLIENT = ParticipantList
        WICWinApp = ParticipantList
        WICWindowsParticipant = ParticipantList
        WORKSTATION = ParticipantList
        WicWin = ParticipantList
        WicWin30 = ParticipantList
        WindowWIC = ParticipantList
        ralrivelWin = ParticipantList
        BPDS = ReferenceUtility
        BreastfeedingLEA = ReferenceUtility
        FdpsInitialize = ReferenceUtility
        InterviewAgency = ReferenceUtility
        Interviews = ReferenceUtility
        LPA = ReferenceUtility
        ''' <summary>
        ''' This Vendor equals ReferenceUtility, not VendorList, so passing
        ''' MainExecutableEnum.Vendor to GetHelpPath returns "..\help\RefUtil.chm".
        ''' </summary>
        Vendor = ReferenceUtility
        WICAdmin = ReferenceUtility
        WICOffice = ReferenceUtility
        AdminMain = ParticipantList
        AuthorizedFoodRetailer = ParticipantList
        BPDSApp = ParticipantList
        Executable_WIC_Windows_Breastfeeding = ParticipantList
        FoodServices = ParticipantList
        Inventory = ParticipantList
        InventoryWin = ParticipantList
        RALRIVEL = ParticipantList
        WFS = ParticipantList
        WICEXE = ParticipantList
        WICFoodInstruments = ParticipantList
        WICInventory = ParticipantList
        WICWindows = ParticipantList
        WICWindowsInventoryDLL = ParticipantList
        WIC_exe = ParticipantList
        VENDOR_EXE = VendorList
        WICVendor = VendorList
        VendorApplication = VendorList
        VendorControls = VendorList
        VendorGui = VendorList
        VendorMaintenance = VendorList
        VendorPayments = VendorList
        VendorServices = VendorList
        vendorsvc = VendorList
        VPP_Windows = VendorList
        WorldVendor = VendorList
        HiRiskVendors = VendorList
        UI = VendorList
        ''' <summary>
        ''' Main equals VendorList, so GetHelpPath(MainExecutableEnum.Main) returns
        ''' "..\help\Vendor.chm" and the icon lookup gives icrltVendorList.
        ''' </summary>
        Main = VendorList
        WIC_System = VendorList
        POS = VendorList
        FC = VendorList
        Certification = ParticipantList
        AlvadexClinicalHelp = ParticipantList
        AppExe = ParticipantList
        BPDESKTOP = ParticipantList
        BpdsDb = ParticipantList
        C4YWIC32 = ParticipantList
        CAS = ParticipantList
        CASApp = ParticipantList
        CBMS = ParticipantList
        CMH = ParticipantList
        Calendar = ParticipantList
        ClientCare = ParticipantList
        Cws = ParticipantList
        HhsCalendar = ParticipantList
        MasterCalendar = ParticipantList
        Masters = ParticipantList
        TabletPC = ParticipantList
        WIC_CAS_Admin = ParticipantList
        WicUI = ParticipantList
        WinVendor = VendorList
        WICBPDS = VendorList
        CO = VendorList
        FoodInstrument = VendorList
        FoodInstruments = VendorList
        HOUR = FinancialManagement
        FinMgt_GUI = FinancialManagement
        FinMgt = FinancialManagement
        BPDS_WINDOWS_MANAGER = FinancialManagement
        App = FinancialManagement
        FinancialManagementSystem = FinancialManagement
        WICArchitect = FinancialManagement
        WICSystem = FinancialManagement
        InformationDesk = FinancialManagement
        WICApp = FinancialManagement
        fmAdmin = FinancialManagement
        WICFinancialManagement = FinancialManagement
        WICOF = FinancialManagement
        FinanceMgtModule = FinancialManagement
        FinancialProcessing = FinancialManagement
        WICNet = ParticipantList
        Diagnostics = ParticipantList
        ''' <summary>
        ''' NonWicWomanList is the only alias of WicOutreachLoanerProgram. Its name matches the
        ''' executable NONWICWOMANLIST.EXE, which GetMainExecutable maps to the same value.
        ''' </summary>
        NonWicWomanList = WicOutreachLoanerProgram
        REFUTIL = ReferenceUtility
        WicRefUtil = ReferenceUtility
        RefTool = ReferenceUtility
        WicReferenceDataDistributor = ReferenceUtility
        WICMasterFile = ReferenceUtility
        WicFoodInstrumentMod = ReferenceUtility
        WicForms = ReferenceUtility
        WicSecurity = SystemAdministration
        DSR = DirectDistribution
        PrintShopVendor = VendorList
        Action = VendorList
        VendorFolder = VendorList
        BPDSL2 = ParticipantList
        CtADMS = ParticipantList
        MainTB = ParticipantList
        Spanish = ParticipantList
        Spirit = ParticipantList
        WIC_Clinic = ParticipantList
        AppAdmin = SystemAdministration
        Admin = SystemAdministration
        WicApplication = SystemAdministration
        WICSysAdmin = SystemAdministration
        WicSystemAdmin = SystemAdministration
        SystemAdmin = SystemAdministration
        SYSADMIN = SystemAdministration
        WICSystemAdministration = SystemAdministration
        WICInterface = SystemAdministration
        WICADM = SystemAdministration
        WICWebServiceSiteFavorites = SystemAdministration
        ''' <summary>
        ''' ManagementConsole has these four aliases, while DataSync and ReportGenerator have none.
        ''' </summary>
        WicMgmtConsole = ManagementConsole
        MGMT = ManagementConsole
        WICMgmt = ManagementConsole
        Console = ManagementConsole
    End Enum

    ''' <summary>
    ''' Any is what an absent or unrecognised mode argument becomes. CheckIn and CheckOut are parsed
    ''' but pick no help file or icon of their own.
    ''' </summary>
    Public Enum MainExecutableModeEnum
        ''' <summary>
        ''' Any is value 0, the enum default. It is also what an omitted Optional Mode argument
        ''' receives in the enum overloads of GetHelpPath and GetMainModuleIcon.
        ''' </summary>
        Any
        CAS
        Clinic
        State
        CheckIn
        ''' <summary>
        ''' The six members from Any to CheckOut take the values 0 to 5, and every later member is
        ''' assigned one of them.
        ''' </summary>
        CheckOut
        ''' <summary>
        ''' As with the executable enum, aliases only share a value with their target.
        ''' GetMainExecutableMode does not read them, so "LOCALCLINIC" on the command line gives
        ''' Any. By contrast, MainExecutableModeEnum.LocalClinic passed directly equals Clinic and
        ''' selects Clinic.chm for the participant tool.
        ''' </summary>
        LocalClinic = Clinic
        RemoteClinic = Clinic
        CASELOAD_MGMT = Clinic
        LocalAgency = CAS
        REPORTING = State
        Normal = Any
        NONE = Any
        NA = Any
        Main = Any
        View = Any
        Release = Any
        Administration = Any
        FAC = Any
        FINANCIAL_MGMT = Any
        memStandardMode = Any
        Desktop = Clinic
        ComplianceBuy = Any
        WIC = Clinic
        IntegratedReleaseXP = Clinic
        ClinicAndHealthOfice = CAS
        WICReporting = CAS
        RegularReleaseXP = CAS
        DSNSAAdmin = State
        HealthOffice = State
        BDReporting = State
        RegularRelease = State
        ASLCASE = Any
        Activator = Any
        Admin = Any
        AgencyAdminMode = CAS
        ApplicationHelp = Any
        Autonomous = Clinic
        CAPPS = CAS
        CERT = Clinic
        CPA = Clinic
        CasClinic = CAS
        CentralIntake = CAS
        ClinicFullAccess = Clinic
        ClinicMode = Clinic
        ClinicViewOnly = Clinic
        Connected = Clinic
        Demo = Clinic
        ElectronicBenefitTransfer = Clinic
        Food = Clinic
        HTMLHELP = Any
        HealthCareAgency = CAS
        Help = Any
        Live = Clinic
        LocalIntake = Clinic
        ManagementExe = State
        Nutrition = Clinic
        ONLINE = Any
        OnlineApplicationMode = Clinic
        Participant = Clinic
        ParticipantMode = Clinic
        Primary = State
        Production = Clinic
        STATE_OFFICE_APPLICATION = State
        Standalone = State
        StateOffice = State
        StateOfficeDefault = State
        StateOfficeMode = State
        StateStaff = State
        System = Any
        TOC = Any
        Training = Clinic
        VendorAdminMode = Any
        WEBHELP = Any
        WICField = Clinic
        WICLocal = Clinic
        WICLocalOnLine = Clinic
        WINDOWS = Clinic
        Application = Any
        CHMOnly = Any
        Disaster = Any
        NotApplicable = Any
        NotSet = Any
        PC = Any
        Regular = Any
        SingleHelp = Any
        WIC_none = Any
        WindowedApplicaton = Any
        SC = State
        All = Any
        AllModes = Any
        BINARY = Any
        Change = Any
        Context = Any
        ''' <summary>
        ''' DEFAULT is in brackets because Default is a Visual Basic keyword. The brackets are not
        ''' part of the name, and the same holds for Single below.
        ''' </summary>
        [DEFAULT] = Any
        Default_Help = Any
        IntegratedMode = Any
        MultiTabIndependent = Any
        Onsite = Any
        SingleFile = Any
        Vendor = Any
        WICVendor = Any
        CertificationGuidedService = Clinic
        CertificationMiscellaneous = CAS
        VendorSetup = State
        AllReleases = Clinic
        BrowserNoNav = Clinic
        Calendar = Clinic
        Client = Clinic
        Core = Clinic
        EXE = Clinic
        Mainui = Clinic
        Modal = Clinic
        Web = Clinic
        Win32 = Clinic
        WindowsClient_Regular = Clinic
        WindowsHelp = Any
        Workstation = Any
        Standard = Any
        Unknown = Any
        StandardExecution = Any
        Internal = Any
        Focus = Any
        Tabbed = Any
        Browser = Any
        Shell = Any
        Unspecified = Any
        Consug = Clinic
        Community = CAS
        MigrantElearning = State
        Developer = State
        WICFolder = Clinic
        MIMETOClinicFolder = Clinic
        InventoryReceipt = Clinic
        ItemPackageMod = Any
        [Single] = Any
        ''' <summary>
        ''' CheckOutWizard is the only alias of CheckOut, and CheckIn has none.
        ''' </summary>
        CheckOutWizard = CheckOut
        SPIRIT = Any
        CallCenter = Any
        WinPartSpanishFI = Clinic
        WinPart = Clinic
        Vista = Clinic
        Internet = Clinic
        Version80 = Clinic
        Version85 = Clinic
        OnsiteEnvironment = Clinic
        AppointmentEnvironment = Clinic
        Caseload = Clinic
        LO = Clinic
        ClinicState = Clinic
        LA = CAS
        SO = State
        StateAgencyState = State
        FullApplication = Any
        Development = Any
        User = Any
        MainApplication = Any
        NotAvailable = Any
        SystemAdministrationEXE = Any
        Displayed = Any
        Management = Any
        Console = Any
        ClosingWindow = Any
        Open = Any
    End Enum

#End Region

#Region " Main "

    ''' <summary>
    ''' Maps an executable file name to its tool. Matching is exact and case-sensitive, so callers
    ''' upper-case the name first. An unknown name, or Nothing, yields ParticipantList.
    ''' </summary>
    Private Shared Function GetMainExecutable(ByVal App As String) As MainExecutableEnum
        ' The guard skips the replacement for Nothing or an empty name, which matches no Case
        ' below and so ends at the default. Replace compares case-sensitively by default, so a
        ' lower-case ".vshost." would survive; both callers upper-case the name first.
        If Not String.IsNullOrEmpty(App) Then
            ' Visual Studio hosting processes carry ".VSHOST." in their name. For example,
            ' "VENDORLIST.VSHOST.EXE" becomes "VENDORLIST.EXE", so a debug run resolves to the
            ' same tool.
            App = Replace(App, ".VSHOST.", ".")
        End If
        ' This is the default for any name not listed below, including when no arguments are
        ' available.
        Dim Result As MainExecutableEnum = MainExecutableEnum.ParticipantList
        ' Only these eleven Case lists produce a value other than the default.
        ' PARTICIPANTFOLDER.EXE is told apart from PARTICIPANTLIST.EXE only in GetHelpPath's
        ' choice of which argument holds the mode; from here on both are ParticipantList. Example:
        ' "FOO.EXE" matches nothing and gives ParticipantList, value 0.
        Select Case App
            Case "DATASYNCHCLIENT.EXE" : Result = MainExecutableEnum.DataSync
            Case "DIRECTDISTRIBUTION.EXE" : Result = MainExecutableEnum.DirectDistribution
            Case "FINANCIALMANAGEMENT.EXE" : Result = MainExecutableEnum.FinancialManagement
            Case "WICMGMTCONSOLE.EXE" : Result = MainExecutableEnum.ManagementConsole
            Case "PARTICIPANTFOLDER.EXE", "PARTICIPANTLIST.EXE" : Result = MainExecutableEnum.ParticipantList
            Case "WICREFUTIL.EXE" : Result = MainExecutableEnum.ReferenceUtility
            Case "REPORTGENERATOR.EXE" : Result = MainExecutableEnum.ReportGenerator
            Case "SCHEDULEJOBADMIN.EXE" : Result = MainExecutableEnum.ScheduleJobAdministration
            Case "WICSYSTEMADMIN.EXE" : Result = MainExecutableEnum.SystemAdministration
            Case "VENDORFOLDER.EXE", "VENDORLIST.EXE" : Result = MainExecutableEnum.VendorList
            Case "NONWICWOMANLIST.EXE" : Result = MainExecutableEnum.WicOutreachLoanerProgram
        End Select
        Return Result
    End Function

    ''' <summary>
    ''' Matches the upper-cased mode argument exactly and case-sensitively. Anything else gives Any.
    ''' </summary>
    Private Shared Function GetMainExecutableMode(ByVal Arg0 As String) As MainExecutableModeEnum
        ' Both callers trim and upper-case the mode before calling, so " clinic " arrives as
        ' "CLINIC" and gives Clinic. Nothing or an empty string matches no Case and stays Any,
        ' which is the path taken when no mode argument exists.
        Dim Result As MainExecutableModeEnum = MainExecutableModeEnum.Any
        Select Case Arg0
            Case "CAS" : Result = MainExecutableModeEnum.CAS
            Case "CHECKIN" : Result = MainExecutableModeEnum.CheckIn
            Case "CHECKOUT" : Result = MainExecutableModeEnum.CheckOut
            Case "CLINIC" : Result = MainExecutableModeEnum.Clinic
            Case "STATE" : Result = MainExecutableModeEnum.State
        End Select
        Return Result
    End Function

    ''' <summary>
    ''' Chooses the help file from command-line style arguments. args(0) is the executable name, and
    ''' the mode comes from args(1), or from args(4) for the participant folder. With no arguments,
    ''' the current process's own command line is read instead.
    ''' </summary>
    Public Shared Function GetHelpPath(ByVal ParamArray args() As String) As String
        ' Both strings start empty, so a missing name or a missing mode leaves its lookup at the
        ' default: ParticipantList for the name and Any for the mode.
        Dim App As String = String.Empty
        Dim Arg0 As String = String.Empty
        ' A call with no arguments passes an empty array rather than Nothing, so both cases fall
        ' back to the process's arguments.
        If args Is Nothing OrElse args.Length = 0 Then args = GetMainModuleArguments()
        ' After the line above, args comes either from the caller with one or more elements or
        ' from GetMainModuleArguments. That method always puts the executable name at index 0.
        If args IsNot Nothing Then
            ' Concatenating with "" turns a Nothing element into a string before Trim and UCase.
            ' Upper-casing is what lets the exact matches below succeed.
            If args.Length > 0 Then App = UCase(Trim("" & args(0)))
            ' This comparison happens before GetMainExecutable strips ".VSHOST.", so an explicitly
            ' passed "PARTICIPANTFOLDER.VSHOST.EXE" takes its mode from args(1). Names from
            ' GetMainModuleArguments are already stripped. Example:
            ' {"ParticipantFolder.exe","a","b","c","State"} reads args(4) as "STATE" and returns
            ' StateOfc.chm; with only four elements the mode stays Any.
            Select Case App
                ' PARTICIPANTFOLDER.EXE sends main screen mode in the fifth command-line parameter
                Case "PARTICIPANTFOLDER.EXE" : If args.Length > 4 Then Arg0 = UCase(Trim("" & args(4)))
                ' Every other tool sends its mode as the first parameter after the executable
                ' name.
                Case Else : If args.Length > 1 Then Arg0 = UCase(Trim("" & args(1)))
            End Select
        End If
        Dim MainExecutable As MainExecutableEnum = HelpIntegration.GetMainExecutable(App)
        ' The two lookups are independent, so an unrecognised mode with a known tool still
        ' resolves the tool. For example, {"WicRefUtil.exe","xyz"} gives ReferenceUtility with
        ' Any, and then RefUtil.chm.
        Dim Mode As MainExecutableModeEnum = HelpIntegration.GetMainExecutableMode(Arg0)
        ' Passing the two enum values selects the enum overload below rather than this ParamArray
        ' one, so the call does not recurse.
        Return GetHelpPath(MainExecutable, Mode)
    End Function

    ''' <summary>
    ''' Paths are returned relative (..\help\), so the caller decides the base they resolve against.
    ''' One file can serve several tools, and StateOfc.chm is also the fallback for anything
    ''' unmatched.
    ''' </summary>
    Public Shared Function GetHelpPath(ByVal MainExecutable As MainExecutableEnum, Optional ByVal Mode As MainExecutableModeEnum = MainExecutableModeEnum.Any) As String
        ' Aliases land in their target's Case. For example, MainExecutableEnum.WICTOOLS equals
        ' ScheduleJobAdministration and returns "..\help\JobAdmin.chm".
        Select Case MainExecutable
            ' DataSync has no help file of its own. It shares StateOfc.chm with the participant
            ' tool's State mode and with both fallbacks.
            Case MainExecutableEnum.DataSync : Return "..\help\StateOfc.chm"
            Case MainExecutableEnum.DirectDistribution : Return "..\help\DirectD.chm"
            Case MainExecutableEnum.FinancialManagement : Return "..\help\FinMgmt.chm"
            Case MainExecutableEnum.ManagementConsole : Return "..\help\MgmtCnsl.chm"
            Case MainExecutableEnum.ParticipantList
                ' Only the participant tool picks its help file by mode. CheckIn, CheckOut and Any
                ' fall through to StateOfc.chm.
                Select Case Mode
                    ' Example: MainExecutableModeEnum.LocalAgency equals CAS, so ParticipantList
                    ' with LocalAgency returns "..\help\CentAdmn.chm".
                    Case MainExecutableModeEnum.CAS : Return "..\help\CentAdmn.chm"
                    Case MainExecutableModeEnum.Clinic : Return "..\help\Clinic.chm"
                    Case MainExecutableModeEnum.State : Return "..\help\StateOfc.chm"
                    Case Else : Return "..\help\StateOfc.chm"
                End Select
            Case MainExecutableEnum.ReferenceUtility : Return "..\help\RefUtil.chm"
            Case MainExecutableEnum.ReportGenerator : Return "..\help\ReptGen.chm"
            Case MainExecutableEnum.ScheduleJobAdministration : Return "..\help\JobAdmin.chm"
            Case MainExecutableEnum.SystemAdministration : Return "..\help\SysAdmn.chm"
            Case MainExecutableEnum.VendorList : Return "..\help\Vendor.chm"
            Case MainExecutableEnum.WicOutreachLoanerProgram : Return "..\help\WicLoanr.chm"
            ' Every named value from 0 to 10 has a Case above, so this branch is reached only by
            ' an integer outside that range cast to the enum.
            Case Else : Return "..\help\StateOfc.chm"
        End Select
    End Function

    ''' <summary>
    ''' Rebuilds an argument array in the shape GetHelpPath expects. Element 0 is the upper-cased
    ''' executable file name, and the rest are the command-line tokens, not upper-cased. Example:
    ''' "C:\Tools\VendorList.exe" CLINIC gives {"VENDORLIST.EXE", "CLINIC"}.
    ''' </summary>
    Public Shared Function GetMainModuleArguments() As String()
        ' The process object is fetched once, so the file name added to the list and the one
        ' removed from the command line come from the same MainModule.
        Dim CurrentProcess As System.Diagnostics.Process = Process.GetCurrentProcess()
        Dim l As New List(Of String)
        ' The name is upper-cased first because the ".VSHOST." replacement is case-sensitive; this
        ' makes it match whatever case the file name has on disk.
        l.Add(Path.GetFileName(CurrentProcess.MainModule.FileName).ToUpper.Replace(".VSHOST.", "."))
        ' The executable is removed only when it appears in double quotes, spelled exactly as
        ' MainModule.FileName, including case. Otherwise the path stays in the line and becomes
        ' the first token.
        Dim nl As String = Trim(Replace(Environment.CommandLine, """" & CurrentProcess.MainModule.FileName & """", ""))
        ' Splitting on each single space has side effects. Consecutive spaces yield empty tokens,
        ' and quoted values containing spaces are broken apart with their quote marks kept. Both
        ' shift the positions GetHelpPath reads (args(1), args(4)).
        If nl.Length > 0 Then l.AddRange(nl.Split(" "c))
        ' With an unquoted path, a command line C:\Tools\ParticipantList.exe CLINIC keeps the
        ' path, giving {"PARTICIPANTLIST.EXE", "C:\Tools\ParticipantList.exe", "CLINIC"}.
        ' GetHelpPath then reads the path as the mode, gets Any and returns StateOfc.chm. With
        ' only the quoted executable on the line, the array has one element and the mode is Any.
        Return l.ToArray()
    End Function

    ''' <summary>
    ''' Unlike the help file, every participant-list mode maps to the same icon, so the mode only
    ''' matters if those branches diverge.
    ''' </summary>
    Public Shared Function GetMainModuleIcon(ByVal MainExecutable As MainExecutableEnum, Optional ByVal Mode As MainExecutableModeEnum = MainExecutableModeEnum.Any) As ResourceManager.IconResourceLocatorTypeEnum
        ' icrltWicTray is reached only for a value outside the cases below, such as an integer
        ' cast to the enum.
        Dim Result As ResourceManager.IconResourceLocatorTypeEnum = ResourceManager.IconResourceLocatorTypeEnum.icrltWicTray
        ' The tools here match GetHelpPath's cases one for one. A value added to the enum needs a
        ' Case in both functions, or it gets icrltWicTray here and StateOfc.chm there.
        Select Case MainExecutable
            Case MainExecutableEnum.DataSync : Result = ResourceManager.IconResourceLocatorTypeEnum.icrltDataSynchronizationClient
            Case MainExecutableEnum.DirectDistribution : Result = ResourceManager.IconResourceLocatorTypeEnum.icrltLocal
            Case MainExecutableEnum.FinancialManagement : Result = ResourceManager.IconResourceLocatorTypeEnum.icrltFinancials
            Case MainExecutableEnum.ManagementConsole : Result = ResourceManager.IconResourceLocatorTypeEnum.icrltManagementConsole
            Case MainExecutableEnum.ParticipantList
                Select Case Mode
                    Case MainExecutableModeEnum.CAS : Result = ResourceManager.IconResourceLocatorTypeEnum.icrltParticipantList
                    Case MainExecutableModeEnum.Clinic : Result = ResourceManager.IconResourceLocatorTypeEnum.icrltParticipantList
                    Case MainExecutableModeEnum.State : Result = ResourceManager.IconResourceLocatorTypeEnum.icrltParticipantList
                    Case Else : Result = ResourceManager.IconResourceLocatorTypeEnum.icrltParticipantList
                End Select
            Case MainExecutableEnum.ReferenceUtility : Result = ResourceManager.IconResourceLocatorTypeEnum.icrltReferenceUtil
            Case MainExecutableEnum.ReportGenerator : Result = ResourceManager.IconResourceLocatorTypeEnum.icrltReportGenerator
            Case MainExecutableEnum.ScheduleJobAdministration : Result = ResourceManager.IconResourceLocatorTypeEnum.icrltTools
            Case MainExecutableEnum.SystemAdministration : Result = ResourceManager.IconResourceLocatorTypeEnum.icrltIncomeEligibility
            Case MainExecutableEnum.VendorList : Result = ResourceManager.IconResourceLocatorTypeEnum.icrltVendorList
            Case MainExecutableEnum.WicOutreachLoanerProgram : Result = ResourceManager.IconResourceLocatorTypeEnum.icrltNonWicWomanList
        End Select
        Return Result
    End Function

    ''' <summary>
    ''' Unlike GetHelpPath, this overload does not read the process command line when no arguments
    ''' are given, so an empty call yields the participant-list icon.
    ''' </summary>
    Public Shared Function GetMainModuleIcon(ByVal ParamArray args() As String) As ResourceManager.IconResourceLocatorTypeEnum
        Dim App As String = String.Empty
        Dim Arg0 As String = String.Empty
        ' A caller can pass an explicit Nothing array to a ParamArray parameter, which is why it
        ' is tested here. Unlike GetHelpPath, no fallback replaces it, so both strings stay empty.
        If args IsNot Nothing Then
            ' ".VSHOST." is left in place here and stripped later by GetMainExecutable. So
            ' "VendorList.vshost.exe" becomes "VENDORLIST.VSHOST.EXE", then VendorList, giving
            ' icrltVendorList.
            If args.Length > 0 Then App = UCase(Trim("" & args(0)))
            ' The mode is always taken from args(1), even for the participant folder. The result
            ' is unaffected, because every mode of that tool gives the same icon.
            If args.Length > 1 Then Arg0 = UCase(Trim("" & args(1)))
        End If
        Dim MainExecutable As MainExecutableEnum = HelpIntegration.GetMainExecutable(App)
        Dim Mode As MainExecutableModeEnum = HelpIntegration.GetMainExecutableMode(Arg0)
        ' Example: {"WicRefUtil.exe"} gives ReferenceUtility with Any and returns
        ' icrltReferenceUtil.
        Return GetMainModuleIcon(MainExecutable, Mode)
    End Function

#End Region

#Region " Main Executables "

    ''' <summary>
    ''' Upper-case executable names that must match the Case labels in GetMainExecutable exactly. A
    ''' name added here without a matching case resolves to ParticipantList.
    ''' </summary>
    Public Class MainExecutable
        Public Const ParticipantList As String = "PARTICIPANTLIST.EXE"
        ''' <summary>
        ''' ParticipantFolder is the same literal GetHelpPath compares when it decides that the mode
        ''' sits in args(4) rather than args(1).
        ''' </summary>
        Public Const ParticipantFolder As String = "PARTICIPANTFOLDER.EXE"
        Public Const DataSync As String = "DATASYNCHCLIENT.EXE"
        Public Const DirectDistribution As String = "DIRECTDISTRIBUTION.EXE"
        Public Const FinancialManagement As String = "FINANCIALMANAGEMENT.EXE"
        Public Const ManagementConsole As String = "WICMGMTCONSOLE.EXE"
        Public Const ReferenceUtility As String = "WICREFUTIL.EXE"
        Public Const ReportGenerator As String = "REPORTGENERATOR.EXE"
        Public Const ScheduleJobAdministration As String = "SCHEDULEJOBADMIN.EXE"
        Public Const SystemAdministration As String = "WICSYSTEMADMIN.EXE"
        Public Const VendorFolder As String = "VENDORFOLDER.EXE"
        ''' <summary>
        ''' VendorFolder and VendorList resolve to the same tool, so both get the same help file and
        ''' icon. Among the paired names, only ParticipantFolder changes where the mode is read.
        ''' </summary>
        Public Const VendorList As String = "VENDORLIST.EXE"
        Public Const WicOutreachLoanerProgram As String = "NONWICWOMANLIST.EXE"
    End Class

    ''' <summary>
    ''' Mode strings as compared in GetMainExecutableMode after upper-casing. Keep the two lists in
    ''' step.
    ''' </summary>
    Public Class MainExecutableMode
        ''' <summary>
        ''' These literals are already upper case, so a raw argument must be upper-cased before it
        ''' is compared with them, as GetHelpPath and GetMainModuleIcon do.
        ''' </summary>
        Public Const CAS As String = "CAS"
        Public Const Clinic As String = "CLINIC"
        Public Const State As String = "STATE"
        Public Const CheckIn As String = "CHECKIN"
        Public Const CheckOut As String = "CHECKOUT"
    End Class

#End Region

#Region " Topics "

    ''' <summary>
    ''' Help topic identifiers for each screen. They are kept as strings because a few entries are
    ''' relative .htm paths rather than numbers. Values are not unique.
    ''' </summary>
    Public Class Topics
        ''' <summary>
        ''' Ids have no fixed width. They run from one digit, as in DefaultPrinters "5", to six
        ''' digits, as in ManagementConsoleEmailSettings "900400", so an id's length says nothing
        ''' about its screen.
        ''' </summary>
        Public Const Login As String = "501"
        Public Const ManagementConsoleEmailSettings As String = "900400"
        Public Const ManagementConsoleFaxSettings As String = "900500"
        Public Const ReferenceUtilityMaintainImagesAndLogos As String = "400100"
        Public Const ReferenceUtilityImageOrLogo As String = "400200"
        Public Const ReferenceUtilityViolationClassification As String = "400600"
        Public Const ReferenceUtilityViolationClassifications As String = "400500"
        Public Const ReferenceUtilityViolationTypes As String = "400700"
        Public Const VendorAttachDocument As String = "19700"
        Public Const VendorDocumentDetails As String = "19600"
        Public Const VendorDocuments As String = "24700"
        Public Const VendorPreviewReassignEvent As String = "25900"
        Public Const VendorReassignEvent As String = "29900"
        Public Const VendorScanDocument As String = "24800"
        Public Const VendorUploadDocument As String = "25000"
        Public Const GeographicAreasStep1 As String = "24400"
        Public Const GeographicAreasStep2 As String = "24500"
        Public Const HighRiskCriteria As String = "31100"
        Public Const HighRiskCriteriaEdit As String = "31200"
        Public Const HighRiskCriteriaDetails As String = "31300"
        Public Const HighRiskVendor As String = "27800"
        Public Const HighRiskAnalysisData As String = "27900"
        Public Const HighRiskFoodInstrumentsRedeemed As String = "31400"
        Public Const FoodInstrumentDetails As String = "28100"
        Public Const FoodInstrumentItems As String = "12500"
        Public Const FoodInstrumentRejectInformation As String = "12400"
        Public Const AssignRandomRisk As String = "28200"
        Public Const FoodInstrumentTypesManage As String = "12300"
        Public Const FoodInstrumentTypesEdit As String = "12600"
        Public Const FoodInstrumentTypesSearch As String = "40700"
        ''' <summary>
        ''' Tab ids are small numbers ("15", "25", "35", "50", "60") that sit beside five-digit ids
        ''' such as FoodPricingTab "12200" and NotesTab "39000".
        ''' </summary>
        Public Const EventTab As String = "50"
        Public Const DemographicsTab1 As String = "15"
        Public Const DemographicsTab2 As String = "25"
        Public Const DemographicsTab3 As String = "35"
        Public Const FoodPricingTab As String = "12200"
        Public Const NotesTab As String = "39000"
        Public Const RedemptionTab As String = "60"
        Public Const EventClaim As String = "30700"
        Public Const EventComplaint As String = "14000"
        Public Const EventHearing As String = "540"
        Public Const EventTermination As String = "440"
        Public Const FollowUpCivilMoneyPenalty As String = "26800"
        Public Const FollowUpCollection As String = "31000"
        Public Const FollowUpComplaintResolved As String = "13800"
        Public Const FollowUpCostContainmentVerification As String = "27600"
        Public Const FollowUpDisqualification As String = "13500"
        Public Const FollowUpFine As String = "30800"
        Public Const FollowUpReshceduleHearingDate As String = "550"
        Public Const FollowUpRescission As String = "30900"
        Public Const FollowUpViolationFound As String = "380"
        Public Const BankExceptionList As String = "31500"
        Public Const EditBankException As String = "31600"
        Public Const ApprovedChecks As String = "26900"
        Public Const ChecksNotApproved As String = "23700"
        Public Const ApprovedChecksAdjstPayment As String = "21500"
        Public Const Wholesaler As String = "34900"
        Public Const CorrectiveAction As String = "31700"
        Public Const CorrectiveActionPlan As String = "31800"
        Public Const ActionDates As String = "21700"
        Public Const AnnualTrainingScheduled As String = "26600"
        Public Const InteractiveTrainingScheduled As String = "27700"
        Public Const NewVendorTrainingScheduled As String = "38800"
        Public Const SNAPAction As String = "27500"
        Public Const SpecialTraining As String = "770"
        Public Const AnnualTrainingAttended As String = "21200"
        Public Const InteractiveTrainingAttended As String = "21100"
        Public Const NewVendorTrainingAttended As String = "38700"
        Public Const SpecialTrainingAttended As String = "39800"
        Public Const FirstDenialLetterReturned As String = "13100"
        Public Const LogApplicant As String = "38600"
        Public Const Reinstate As String = "47001"
        ''' <summary>
        ''' The two denial-letter topics are not neighbours: FirstDenialLetterReturned is "13100"
        ''' and this one is "11", so one cannot be derived from the other.
        ''' </summary>
        Public Const SecondDenialLetterReturned As String = "11"
        Public Const VendorList As String = "6"
        Public Const EducationalBuy As String = "31900"
        Public Const ScheduleGroupTraining As String = "40600"
        Public Const TrainingAttended As String = "39900"
        Public Const VendorFolderAttachDocument As String = "29800"
        Public Const VendorListCreateNewTemplate As String = "22000"
        Public Const VendorListSendFormLetters As String = "22100"
        Public Const VendorListSendCustomLetters As String = "19000"
        Public Const VendorListSendCustomLettersSummary As String = "22300"
        Public Const VendorListSendCustomLettersExceptionDetails As String = "40900"
        Public Const VendorSendLetter As String = "960"
        Public Const VendorLetterSent As String = "38300"
        Public Const SetPassword As String = "14055"
        Public Const DefaultPrinters As String = "5"
        Public Const MarCalculationMethod As String = "50000"
        Public Const ManageUpcMar As String = "40000"
        Public Const ApproveMarPrices As String = "21400"
        Public Const NationalUpcRestore As String = "401100"
        Public Const ImportNationalUpcFile As String = "400900"
        Public Const OverrideMarPrices As String = "39100"
        Public Const SetInitialMarValues As String = "24900"
        Public Const EBTManagementUtilityFiles As String = "100500"
        Public Const EBTManagementUtilitySettings As String = "100600"
        Public Const EBTManagementUtilityEBTData As String = "100700"
        Public Const EBTRedemptionData As String = "50800"
        Public Const EBTRedemptionDataLoadParams As String = "51000"
        Public Const EBTRedemptionDataSaveParams As String = "50900"
        Public Const CPAFollowup As String = "15502"
        Public Const DisplayHouseholdHistory As String = "7251"
        Public Const InfantInfo As String = "7009"
        Public Const InfantsBornFromPregnancy As String = "7006"
        Public Const ParticipantList As String = "9800"
        Public Const RaceEthnicity As String = "598500"
        Public Const AppointmentsPanel As String = "5420"
        Public Const BenefitHistoryPanel As String = "6000"
        Public Const HeightWeightPanel As String = "6201"
        Public Const BloodWorkPanel As String = "6203"
        Public Const DemographicsPanel As String = "6300"
        Public Const AdditionalInfo1Panel As String = "6301"
        Public Const AdditionalInfo2Panel As String = "6302"
        Public Const CertificationHistoryPanel As String = "598600"
        Public Const ChildHealthInfoPanel As String = "7004"
        Public Const PostpartumHealthInfoPanel As String = "7001"
        Public Const PregnancyHealthInfoPanel As String = "7000"
        Public Const FoodPrescriptionsPanel As String = "6700"
        Public Const ImmunizationsPanel As String = "6209"
        Public Const IncomeHistoryPanel As String = "7400"
        Public Const NutritionEducationPanel As String = "7500"
        Public Const ReferralsPanel As String = "12900"
        Public Const RiskFactorsPanel As String = "7850"
        Public Const VenaPanel As String = "130"
        Public Const CertifiedGuidedScript As String = "9000"
        ''' <summary>
        ''' Each CGS panel has its own id next to the matching panel above. HeightWeightPanel is
        ''' 6201 against CGSHeightWeightPanel 6200, and BloodWorkPanel is 6203 against 6202, but
        ''' VenaPanel "130" and CGSVenaPanel "500000" are far apart, so each view needs its own
        ''' constant.
        ''' </summary>
        Public Const CGSHeightWeightPanel As String = "6200"
        Public Const CGSBloodWorkPanel As String = "6202"
        Public Const CGSDemographicsPanel As String = "6303"
        Public Const CGSAdditionalInfo1Panel As String = "6304"
        Public Const CGSAdditionalInfo2Panel As String = "6305"
        Public Const CGSChildHealthInfoPanel As String = "7005"
        Public Const CGSPostpartumHealthInfoPanel As String = "7003"
        Public Const CGSPregnancyHealthInfoPanel As String = "7002"
        Public Const CGSFoodPrescriptionsPanel As String = "6702"
        Public Const CGSImmunizationsPanel As String = "6208"
        Public Const CGSNutritionEducationPanel As String = "7501"
        Public Const CGSReferralsPanel As String = "12901"
        Public Const CGSRiskFactorsPanel As String = "7855"
        Public Const CGSVenaPanel As String = "500000"
        Public Const CGSCreateSoapNote As String = "13202"
        Public Const CGSReviewCertForErrors As String = "21571"
        Public Const CGSIssueBenefitsPanel As String = "6060"
        Public Const CGSIssueBenefitsFoodRxPanel As String = "6770"
        Public Const CGSInfantInfo As String = "7010"
        Public Const CGSInfantsBornFromPregnancy As String = "7007"
        Public Const CreateGeneralNote As String = "13203"
        Public Const CreateBFNote As String = "13225"
        ''' <summary>
        ''' From here many names are lower case with underscores, while the values stay numeric. The
        ''' state assessment and food item screens use 401300 to 402300, and the local assessment
        ''' screens use 101200 to 101600.
        ''' </summary>
        Public Const pl_base_food_category_limits As String = "401300"
        Public Const pl_food_item_wizard_1 As String = "401800"
        Public Const pl_food_item_wizard_2_food_item_limits As String = "401400"
        Public Const pl_food_item_wizard_2_base_food_category_limits As String = "401500"
        Public Const pl_food_item_wizard_2_risk_factor_association As String = "401600"
        Public Const pl_food_item_wizard_3 As String = "401900"
        Public Const pl_state_nutrition_assessment_questions As String = "401700"
        Public Const pl_state_nutrition_assessment_question_page_1 As String = "402000"
        Public Const pl_state_nutrition_assessment_question_page_2 As String = "402100"
        Public Const pl_state_nutrition_assessment_advanced_options As String = "402200"
        Public Const pl_state_nutrition_assessment_targeting_questions As String = "402300"
        Public Const pl_local_nutrition_assessment_questions As String = "101200"
        Public Const pl_local_nutrition_assessment_question_page_1 As String = "101300"
        Public Const pl_local_nutrition_assessment_question_page_2 As String = "101400"
        Public Const pl_local_nutrition_assessment_advanced_options As String = "101500"
        Public Const pl_local_nutrition_assessment_targeting_questions As String = "101600"
        ''' <summary>
        ''' The pl_ entries from here to pl_print_mimeto_detail_report use 900700 to 901900, close
        ''' to the management console ids 900400, 900500 and 901200.
        ''' </summary>
        Public Const pl_remote_machine_profile As String = "900700"
        Public Const pl_clinics_eligible_for_mimeto As String = "901300"
        Public Const pl_configure_mimeto_clinics As String = "901400"
        Public Const pl_set_configuration_groups As String = "901500"
        Public Const pl_configuration_group As String = "901600"
        Public Const pl_clinic_to_download As String = "901700"
        Public Const pl_generate_mimeto_checkout_history_report As String = "901800"
        Public Const pl_print_mimeto_detail_report As String = "901900"
        ''' <summary>
        ''' pl_generate_reports_screen is "780", a three-digit id among six-digit ones.
        ''' </summary>
        Public Const pl_generate_reports_screen As String = "780"
        ''' <summary>
        ''' Same value as BankExceptionList. Changing one leaves the other as it is.
        ''' </summary>
        Public Const BankExceptions As String = "31500"
        Public Const BankReconciliation As String = "99500"
        Public Const ProcessBankingFile As String = "99400"
        Public Const ExceptionHistory As String = "99300"
        Public Const ResolveException As String = "99200"
        ''' <summary>
        ''' The four medical prescription report ids count down in steps of 100, from 99100 to
        ''' 98800. They follow the banking screens, which count down from 99500 to 99200.
        ''' </summary>
        Public Const pl_generate_medical_prescription_formula_report As String = "99100"
        Public Const pl_generate_medical_prescription_nonformula_report As String = "99000"
        Public Const pl_generate_medical_prescription_expiration_date_formula_report As String = "98900"
        Public Const pl_generate_medical_prescription_expiration_date_nonformula_report As String = "98800"
        Public Const AdjunctiveIncomeEligibility As String = "402500"
        Public Const Documents As String = "402600"
        Public Const FoodDistributionItems As String = "402700"
        Public Const Grantees As String = "403000"
        Public Const Grantee As String = "402800"
        Public Const MaterialsGiven As String = "402900"
        Public Const OwnersPartners As String = "400800"
        Public Const ViewDataSyncHistory As String = "101700"
        Public Const ManageConsignedBreastpumps As String = "200000"
        Public Const EstimatedCaseload As String = "200100"
        ''' <summary>
        ''' CountyMunicipalityCaseload "9003" and AssignedCaseload "26501" fall outside the 200000
        ''' range used by EstimatedCaseload and EstimatedEligibleCaseload.
        ''' </summary>
        Public Const CountyMunicipalityCaseload As String = "9003"
        Public Const AssignedCaseload As String = "26501"
        Public Const EstimatedEligibleCaseload As String = "200200"
        Public Const DuplicatePartInvestigationResults As String = "200300"
        Public Const pl_generate_mid_certification_assessment_report As String = "98600"
        ''' <summary>
        ''' This entry and a few others below are .htm paths, not numeric identifiers, so anything
        ''' consuming topics sees both forms.
        ''' </summary>
        Public Const SO_StaffActivityReport As String = "SO\Generate_Staff_Activity_Report_SCREEN.htm"
        ''' <summary>
        ''' The details constant is declared first, yet its id 500200 comes after
        ''' pl_mid_certification_assessment at 500100.
        ''' </summary>
        Public Const pl_mid_certification_assessment_details As String = "500200"
        Public Const pl_mid_certification_assessment As String = "500100"
        Public Const DirectShippedItems As String = "500006"
        Public Const DirectShipmentItemRedemption As String = "98700"
        Public Const MultipleFormulaReplacement As String = "500300"
        Public Const pl_generate_benefit_redemptions_totaled_by_fiscal_year As String = "98300"
        Public Const pl_generate_reported_participation_list As String = "200600"
        Public Const pl_generate_participation_vs_enrollment_monthly_report As String = "98200"
        Public Const pl_generate_wic_reported_participation_per_fns_798_report As String = "200700"
        Public Const ManagementConsoleSettings As String = "901200"
        Public Const MultiplePFDTUDates As String = "500400"
        ''' <summary>
        ''' These two report entries, like SO_StaffActivityReport, are relative .htm paths under
        ''' SO\. The folder prefix and backslash are part of the stored value.
        ''' </summary>
        Public Const pl_generate_statewide_education_report As String = "SO\Generate_Statewide_Education_Summary_SCREEN.htm"
        Public Const pl_generate_riskfactor_certifications_by_wiccategory As String = "SO\Generate_Nutritional_Risk_Factors_at_Certification_by_Category_Report_SCREEN.htm"
        Public Const AssignRiskFactorsForVOCCerts As String = "500500"
        Public Const pl_generate_bf_initiation_report As String = "97400"
        Public Const pl_monitoring_areas As String = "403400"
        Public Const pl_configure_duplicate_participant_criteria As String = "403100"
        Public Const pl_potential_duplicate_participants As String = "97800"
        Public Const pl_view_duplicate_participant_criteria As String = "97000"
        Public Const pl_compare_potential_duplicate_participants As String = "97700"
        Public Const pl_generate_initial_contacts_report As String = "96600"
        ''' <summary>
        ''' This path sits under Clinic\ rather than SO\, so the path-form entries do not all share
        ''' one folder.
        ''' </summary>
        Public Const pl_generate_no_show_report As String = "Clinic\Generate_No_Show_Report_SCREEN.htm"
        Public Const pl_generate_prenatal_women_peer_counselor_referrals_report As String = "500001"
        Public Const pl_waiting_list_profiles As String = "403500"
        Public Const pl_waiting_list_profile As String = "403600"
        Public Const BatchIssuanceResolution As String = "96500"
        Public Const GenerateBatchOptions As String = "96400"
        Public Const BatchIssueHistory As String = "96200"
        Public Const VoidEntireBatch As String = "96100"
        Public Const VoidAndReprintBatch As String = "96000"
        Public Const BatchDetails As String = "95900"
        Public Const VoidCheckedBenefits As String = "95800"
        Public Const VoidAndReprintChecked As String = "95600"
        ''' <summary>
        ''' The void and void-and-reprint event logs are "6860" and "6865", while BatchIssueEventLog
        ''' is "96300", so the three logs do not share a range.
        ''' </summary>
        Public Const BatchIssueVoidEventLog As String = "6860"
        Public Const BatchIssueVoidAndReprintEventLog As String = "6865"
        Public Const BatchIssueEventLog As String = "96300"
        Public Const ReceiptConfirmReceivedScreen As String = "95700"
        Public Const EditAuthorizedRep As String = "500600"
        Public Const EbtTransactionHistory As String = "500700"
        Public Const EbtTransactionHistoryDetails As String = "500800"
        Public Const ViewServiceSiteRedemptions As String = "501000"
        Public Const ReturnRedeemedItems As String = "500900"
        Public Const ComplianceBuyNewEBA As String = "51100"
        Public Const ComplianceBuyBenefits As String = "22800"
        Public Const EBTHHDemo As String = "34500"
        Public Const EBTAggregatedIssuance As String = "33200"
        ''' <summary>
        ''' CardDiagnostics "501100" starts with the same characters as Login "501", but the two are
        ''' distinct strings, and only an exact comparison tells them apart.
        ''' </summary>
        Public Const CardDiagnostics As String = "501100"
    End Class

#End Region

End Class
End Namespace
