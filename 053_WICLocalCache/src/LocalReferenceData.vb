' Keeps a local copy of the reference tables: each table lives as an XML file with its schema in a
' data folder and, once read, in a memory-mapped cache keyed by its lower-case name.
' RetrieveUpdates asks the service for the tables changed since the last sync and puts them in the
' cache, then WriteLocalData writes each one to its file. WriteLocalData also drops that cache
' entry and, on an extended online install, replaces the rows of the matching table in a local SQL
' Server database. Readers call GetDataView, GetData or GetDataAsList, which take the cache first,
' then the file, then the service. Each row is then turned into a BusinessObject through
' FieldMappings.
Imports WIC.Common
Imports WIC.Utilities
Imports System.Threading
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports System.Web
Imports System.IO
Imports System.Collections.Generic
Imports DRALENIA.BPDS.Security
Imports System.Text
Imports DRALENIA.BPDS.DataAccess.SQLServer
Imports MemoryMappedCache


''' <summary>
''' Every table is named by a TableEnum value, and GetTableName turns that value into the lower-case
''' name used for the file, the cache key and the service request.
''' </summary>
Public Class LocalReferenceData

    ''' <summary>
    ''' Table names as the service and the XML files use them; GetTableName lower-cases each one, so
    ''' their case only matters for reading. Names with a V_ prefix are used the same way as the
    ''' others.
    ''' </summary>
    Const Bmi As String = "Bmi"
    Const HtAge As String = "HtAge"
    Const LengthWeightAge As String = "V_LENGTHWEIGHTAGE"
    Const LgthAge As String = "LgthAge"
    Const PrematureLengthWeightAge As String = "PrematureLengthWeightAge"
    Const PrenatalWeightGain As String = "PrenatalWeightGain"
    Const WeightLength As String = "V_WEIGHTLENGTH"
    Const WtAge As String = "WtAge"
    Const WtHeight As String = "WtHeight"
    Const WtLength As String = "WtLength"
    Const ReferenceDictionary As String = "ReferenceDictionary"
    Const WicStatus As String = "WicStatus"
    Const StateBusinessRules As String = "StateBusinessRules"
    Const Agency As String = "Agency"
    Const ServiceSite As String = "ServiceSite"
    Const AppointmentType As String = "AppointmentType"
    Const AppointmentResource As String = "AppointmentResource"
    Const ClassType As String = "ClassType"
    Const County As String = "County"
    Const LocalMunicipality As String = "LocalMunicipality"
    Const PeerGroup As String = "PeerGroup"
    Const BaseFoodCategory As String = "BaseFoodCategory"
    Const InvalidBFCCombo As String = "InvalidBFCCombo"
    Const FoodItemQty As String = "FoodItemQty"
    Const BaseFoodCombinationMaximum As String = "BaseFoodCombinationMaximum"
    Const FoodItemFormula As String = "FoodItemFormula"
    Const FoodItem As String = "FoodItem"
    Const BusinessDay As String = "BusinessDay"
    Const BusinessHour As String = "BusinessHour"
    Const Holiday As String = "Holiday"
    Const FoodPackage As String = "FoodPackage"
    Const FoodPackageItem As String = "FoodPackageItem"
    Const MilkSubstitution As String = "MilkSubstitution"
    Const IntrauterineWeight As String = "IntrauterineWeight"
    Const AgeCategory As String = "AgeCategory"
    Const CountyCityByZip As String = "V_CountyCityByZip"
    Const FixedLocation As String = "FixedLocation"
    Const HealthFacility As String = "HealthFacility"
    Const ImmunizationSeries As String = "ImmunizationSeries"
    Const IncomeEligibilityAmount As String = "IncomeEligibilityAmount"
    Const LegalMunicipality As String = "LegalMunicipality"
    Const LocalUseCaption As String = "LocalUseCaption"
    Const LocalUseCode As String = "LocalUseCode"
    Const Location As String = "Location"
    Const MedicalHome As String = "MedicalHome"
    Const OutreachAgency As String = "OutreachAgency"
    Const RiskfactorReference As String = "RiskfactorReference"
    Const Vaccine As String = "Vaccine"
    Const StateUseCaption As String = "StateUseCaption"
    Const StateUseCode As String = "StateUseCode"
    Const SmokingAmount As String = "SmokingAmount"
    Const Anemiacutoff As String = "Anemiacutoff"
    Const StoreType As String = "StoreType"
    Const OtherOwnershipStructure As String = "OtherOwnershipStructure"
    Const FoodDistributionItem As String = "FoodDistributionItem"
    Const FoodInstrumentTypeWicStatus As String = "FoodInstrumentTypeWicStatus"
    Const ViolationType As String = "ViolationType"
    Const ComplaintType As String = "ComplaintType"
    Const FoodInstrumentType As String = "FoodInstrumentType"
    Const BFContactTopic As String = "BFCONTACTTOPIC"
    Const BFCounselor As String = "BFCounselor"
    Const EducationTopic As String = "EducationTopic"
    Const RaceEthnicity As String = "raceEthnicity"
    Const PriorityPerWicStatus As String = "PRIORITYPERWICSTATUS"
    Const DocumentImageType As String = "DOCUMENTIMAGETYPE"
    Const ClinicProgram As String = "ClinicProgram"
    Const AgencyProgram As String = "AgencyProgram"
    Const StateProgram As String = "StateProgram"
    Const ItemPurchaseSize As String = "ItemPurchaseSize"
    Const OtherWicProgram As String = "otherwicprogram"
    Const StateProfile As String = "StateProfile"
    Const DefaultFooditem As String = "defaultfooditem"
    Const VendorStamp As String = "VendorStamp"
    Const RiskFactorThreshold As String = "RISKFACTORTHRESHOLD"
    Public Const SpiritInfo As String = "SpiritInfo"
    Const Organization As String = "Organization"
    Const ReferralItems As String = "v_referral_items"
    Const MilkSubstitutionType As String = "MilkSubstitutionType"
    Const WHOWtAge As String = "WHOWtAge"
    Const WHOLgthAge As String = "WHOLgthAge"
    Const WHOWtLength As String = "WHOWtLength"
    Const WHOWeightLength As String = "V_WHOWeightLength"
    Const AllLocations As String = "V_ALLLOCATIONS"
    Const RequiredFields As String = "REQUIREDFIELDS"
    Const MonitorArea As String = "MonitorArea"

    ''' <summary>
    ''' Orders FileInfo objects for Array.Sort; RetrieveUpdates sorts by LastWriteTime so that the
    ''' newest XML file comes last.
    ''' </summary>
    Public Class CompareFileInfoEntries
        Implements IComparer

        Enum CompareByOptions
            FileName = 0
            LastWriteTime = 1
            [Length] = 2
        End Enum

        ''' <summary>
        ''' Set once by the constructor; the same instance always compares by the same key.
        ''' </summary>
        Private compareBy As CompareByOptions = CompareByOptions.FileName

        Public Sub New(ByVal cBy As CompareByOptions)
            compareBy = cBy
        End Sub

        ''' <summary>
        ''' Both arguments must be FileInfo, or CType throws InvalidCastException.
        ''' </summary>
        Public Overridable Shadows Function Compare(ByVal file1 As Object, ByVal file2 As Object) As Integer Implements IComparer.Compare

            Dim fi1 As FileInfo = CType(file1, FileInfo)
            Dim fi2 As FileInfo = CType(file2, FileInfo)

            Select Case compareBy
                Case CompareByOptions.FileName
                    ' String.Compare here is culture-aware and case-sensitive.
                    Return String.Compare(fi1.Name, fi2.Name)
                Case CompareByOptions.LastWriteTime
                    Return Date.Compare(fi1.LastWriteTime, fi2.LastWriteTime)
                Case CompareByOptions.Length
                    ' Length difference as an Integer, so a longer first file sorts after the
                    ' shorter one.
                    Return CInt(fi1.Length - fi2.Length)
            End Select

        End Function
    End Class


    ''' <summary>
    ''' Handler for LocalUpdateApplied; count is the number of tables written so far and total is
    ''' the number of tables in the DataSet being written.
    ''' </summary>
    Public Delegate Sub LocalUpdateAppliedEventHandler(ByVal count As Integer, ByVal total As Integer)
    ''' <summary>
    ''' Raised by WriteLocalData after each table's file is written and its local database table is
    ''' updated, so count runs from 1 to total.
    ''' </summary>
    Public Event LocalUpdateApplied As LocalUpdateAppliedEventHandler


    ''' <summary>
    ''' Raised by RetrieveUpdates at each stage, and by WriteLocalData once per table with the file
    ''' name and Status.Miscellaneous.
    ''' </summary>
    Public Event StatusChanged(ByVal msg As String, ByVal s As Status)

    ''' <summary>
    ''' Several names share a value, so a handler sees Updated, NoUpdatesNeeded and Miscellaneous
    ''' all as 1, and Complete the same as Done.
    ''' </summary>
    Enum Status
        Done = 0
        Miscellaneous = 1 'gets called from WriteLocalData in a loop
        LoadingSessionSettings = 2
        VerifyingFolder = 3
        RemovingSensitiveFiles = 4
        GettingData = 5
        LoadingData = 6
        WritingFiles = 7
        ''' <summary>
        ''' These later names are aliases: DownloadingFiles equals LoadingSessionSettings (2),
        ''' FilesDownloaded equals VerifyingFolder (3), and so on.
        ''' </summary>
        DownloadingFiles = LoadingSessionSettings
        FilesDownloaded = VerifyingFolder
        SensitiveSettingsRemoved = RemovingSensitiveFiles
        RecreatingDatabase = GettingData
        Complete = Done
        Updated = Miscellaneous
        NoUpdatesNeeded = Miscellaneous
    End Enum

    ''' <summary>
    ''' Each real table has its own number from 0 to 85, and every name after MonitorArea is an
    ''' alias of one of them. GetTableName matches on the number, so, for example, TableEnum.Clinics
    ''' (14, the same as ServiceSite) gives "servicesite".
    ''' </summary>
    Public Enum TableEnum
        Bmi = 0
        BmiAge = Bmi
        HtAge = 1
        LengthWeightAge = 2
        LgthAge = 3
        PrematureLengthWeightAge = 4
        PrenatalWeightGain = 5
        WeightLength = 6
        WtAge = 7
        WtHeight = 8
        WtLength = 9
        ReferenceDictionary = 10
        WicStatus = 11
        StateBusinessRules = 12
        Agency = 13
        ServiceSite = 14
        AppointmentType = 15
        AppointmentResource = 16
        ClassType = 17
        County = 18
        PeerGroup = 19
        LocalMunicipality = 20
        BaseFoodCategory = 21
        FoodItemQuantity = 22
        BaseFoodCombinationMaximum = 23
        FoodItemFormula = 24
        FoodItem = 25
        BusinessDay = 26
        BusinessHour = 27
        Holiday = 28
        FoodPackage = 29
        FoodPackageItem = 30
        MilkSubstitution = 31
        IntrauterineWeight = 32
        AgeCategory = 33
        CountyCityByZip = 34
        FixedLocation = 35
        HealthFacility = 36
        ImmunizationSeries = 37
        IncomeEligibilityAmount = 38
        LegalMunicipality = 39
        LocalUseCaption = 40
        LocalUseCode = 41
        Location = 42
        MedicalHome = 43
        OutReachAgency = 44
        RiskfactorReference = 45
        Vaccine = 46
        StateUseCaption = 47
        StateUseCode = 48
        SmokingAmount = 49
        Anemiacutoff = 50
        StoreType = 51
        OtherOwnershipStructure = 52
        FoodDistributionItem = 53
        FoodInstrumentTypeWicStatus = 54
        ViolationType = 55
        ComplaintType = 56
        FoodInstrumentType = 57
        BFContactTopic = 58
        BFCounselor = 59
        EducationTopic = 60
        RaceEthnicity = 61
        PriorityPerWicStatus = 62
        DocumentImageType = 63
        AgencyProgram = 64
        ClinicProgram = 65
        StateProgram = 66
        ItemPurchaseSize = 67
        OtherWicProgram = 68
        StateProfile = 69
        DefaultFoodItem = 70
        VendorStamp = 71
        RiskFactorThreshold = 72
        ''' <summary>
        ''' VendorDocTypes has no case in GetTableName, so it falls to Case Else and gets an empty
        ''' name.
        ''' </summary>
        VendorDocTypes = 73
        InvalidBFCCombo = 74
        SpiritInfo = 75
        Organization = 76
        ReferralItems = 77
        MilkSubstitutionType = 78
        WHOWtAge = 79
        WHOLgthAge = 80
        WHOWtLength = 81
        WHOWeightLength = 82
        AllLocations = 83
        RequiredFields = 84
        MonitorArea = 85
        ''' <summary>
        ''' Aliases give no new table; they only let callers use other names for the numbers above.
        ''' </summary>
        ITEM_PURCHASE_SIZE = ItemPurchaseSize
        FOOD_DISTRIBUTION_ITEM = FoodDistributionItem
        DistributionItem = FoodDistributionItem
        DistributionItems = FoodDistributionItem
        FoodItemFormulas = FoodItemFormula
        DefaultFoodItems = DefaultFoodItem
        AgeCategories = AgeCategory
        BaseFoodCategories = BaseFoodCategory
        FoodItems = FoodItem
        WicStatuses = WicStatus
        ReferenceDictionaryItem = ReferenceDictionary
        DictionaryItem = ReferenceDictionary
        PrenatalWeightGainList = PrenatalWeightGain
        LengthWeightAges = LengthWeightAge
        LegalMunicipalities = LegalMunicipality
        IntrauterineWeights = IntrauterineWeight
        tBmiAge = BmiAge
        tLengthWeightAge = LengthWeightAge
        tPrematureLengthWeightAge = PrematureLengthWeightAge
        tPrenatalWeightGain = PrenatalWeightGain
        tWeightLength = WeightLength
        tWHOWtAge = WHOWtAge
        tWHOLgthAge = WHOLgthAge
        tWHOWeightLength = WHOWeightLength
        Agencies = Agency
        REF_AGENCY = Agency
        ServiceSites = ServiceSite
        REF_SERVICE_SITE = ServiceSite
        tblFoodDistributionItem = FoodDistributionItem
        FoodDistributionItems = FoodDistributionItem
        PriorityPerWicStatusItem = PriorityPerWicStatus
        Race_Ethnicity = RaceEthnicity
        lWicRaceEthnicity = RaceEthnicity
        RiskFactor = RiskfactorReference
        Topic = EducationTopic
        lWicStatus = WicStatus
        xlat_wic_status_codes = WicStatus
        lrteCounty = County
        clsAgency = Agency
        clsServiceSite = ServiceSite
        Counties = County
        CountyCache = County
        FoodPackageItems = FoodPackageItem
        ItemPurchaseSizes = ItemPurchaseSize
        lkpItemPurchaseSize = ItemPurchaseSize
        RiskFactorReferences = RiskfactorReference
        AgencyTable = Agency
        CountyCityByZips = CountyCityByZip
        CountyList = County
        County_Agency = Agency
        EducationTopics = EducationTopic
        LocalMunicipalityList = LocalMunicipality
        LocalUseCaptions = LocalUseCaption
        LocalUseCodes = LocalUseCode
        MedicalHomes = MedicalHome
        MstServiceSite = ServiceSite
        ParticipantIncomeEligibilityAmount = IncomeEligibilityAmount
        RaceEthnicityListItem = RaceEthnicity
        SERVICE_SITE = ServiceSite
        SP_GETCERTIFIEDSTATEPROGRAMSANDAGENCYOFFERING = ReferralItems
        ServiceSiteList = ServiceSite
        StateUseCaptions = StateUseCaption
        StateUseCodes = StateUseCode
        WicStatusRef = WicStatus
        X_AGENCIES = Agency
        X_SERVICE_SITES = ServiceSite
        pk_Table_RequiredField = RequiredFields
        tblCounty = County
        tblLocalMunicipality = LocalMunicipality
        BFContactTopics = BFContactTopic
        LocationList = Location
        ClinicSites = ServiceSite
        LocalMunicipalities = LocalMunicipality
        Municipality = LocalMunicipality
        FoodInstrument = FoodDistributionItem
        ViolationTypes = ViolationType
        ComplianceBuyViolationTypes = ViolationType
        MonitorAreas = MonitorArea
        AgenciesLocal = Agency
        ServiceSitesLocal = ServiceSite
        WICStatusLocal = WicStatus
        ClinicProgramsLocal = ClinicProgram
        AgencyProgramsLocal = AgencyProgram
        StateProgramsLocal = StateProgram
        RiskFactorReferencesLocal = RiskfactorReference
        LocationsLocal = Location
        AppointmentResources = AppointmentResource
        ClassTypes = ClassType
        FoodInstrumentTypeWicStatuses = FoodInstrumentTypeWicStatus
        StateProfileDetail = StateProfile
        Foodnames = FoodDistributionItem
        RiskFactorCode = RiskfactorReference
        RiskFactorReferenceTable = RiskfactorReference
        Clinic = ServiceSite
        Clinics = ServiceSite
        ServiceSitesTable = ServiceSite
        Food_Item = FoodItem
        ParticipantCategory = WicStatus
        DocumentImageTypes = DocumentImageType
        HivManagerRaceEthnicity = RaceEthnicity
        ReferenceDictionaryItemTable = ReferenceDictionary
        Age_Category = AgeCategory
        PeerGroupTable = PeerGroup
        ServiceSiteTable = ServiceSite
        CountyCity = CountyCityByZip
        ServiceSites_ByAgency = ServiceSite
        Station = ServiceSite
        ethnicity = RaceEthnicity
        localmuniciplaity = LocalMunicipality
        LocationListItem = Location
        AgencyClinic = ServiceSite
    End Enum

    ''' <summary>
    ''' Raw value as set, trimmed; the DataPath getter resolves a value that starts with ..\ each
    ''' time it is read.
    ''' </summary>
    Private mDataPath As String
    ''' <summary>
    ''' Shared cache of DataTables, keyed by lower-case table name; GetDataView fills it,
    ''' RetrieveUpdates replaces entries, and WriteLocalData removes them.
    ''' </summary>
    Private mCache As New MemoryMappedCache.Cache("SpiritCache")
    ''' <summary>
    ''' Set as a side effect of reading DataPath when the stored path is relative.
    ''' </summary>
    Private mDataDirInfo As DirectoryInfo
    ''' <summary>
    ''' When True, RetrieveUpdates asks for data since DefaultDate instead of since the last sync,
    ''' the same as passing ReSet.
    ''' </summary>
    Public IsReset As Boolean = False
    ''' <summary>
    ''' Number of tables in the last DataSet RetrieveUpdates got from the service; it is set to 0
    ''' before the request.
    ''' </summary>
    Public ResetTableCount As Integer = 0

    ''' <summary>
    ''' Gives the folder that holds the XML files. An absolute path is returned as stored.
    ''' </summary>
    Public Property DataPath() As String
        Get
            ' A path that starts with ..\ is taken relative to the folder of the executing
            ' assembly.
            If mDataPath.StartsWith("..\") Then
                ' For example, with the assembly in X\bin and a stored path of ..\data, the path
                ' checked is X\bin\..\data.
                mDataDirInfo = New DirectoryInfo(Path.Combine(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location), mDataPath))
                If mDataDirInfo.Exists Then
                    Return Path.Combine(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location), mDataPath)
                Else
                    ' If the relative folder does not exist, fixed install folders are tried in
                    ' turn and the first that exists is returned.
                    Dim mXPDataDirInfo As DirectoryInfo = New DirectoryInfo("C:\Program Files (x86)\Evtaren Inc. - BPDS\wic\data")
                    If mXPDataDirInfo.Exists Then
                        Return "C:\Program Files (x86)\Evtaren Inc. - BPDS\wic\data"
                    End If
                    Dim mxpDataDirInfo2 As DirectoryInfo = New DirectoryInfo("C:\Program Files\Evtaren Inc. - BPDS\wic\data")
                    If mxpDataDirInfo2.Exists Then
                        Return "c:\Program Files\Evtaren Inc. - BPDS\wic\data"
                    End If
                    Dim myOtherDataDirInfo As DirectoryInfo = New DirectoryInfo("C:\Documents and Settings\All Users\GARVANEX\wic\data")
                    If myOtherDataDirInfo.Exists Then
                        Return "C:\Documents and Settings\All Users\GARVANEX\wic\data"
                    End If
                    ' The last fallback is returned even if it does not exist, so the getter never
                    ' returns Nothing on this branch.
                    Return "C:\Users\Public\GARVANEX\wic\data"
                End If
            Else
                Return mDataPath
            End If
        End Get
        Set(ByVal Value As String)
            ' The value is trimmed on assignment, so paths read from settings lose any stray
            ' spaces.
            mDataPath = Value.Trim
        End Set
    End Property

    ''' <summary>
    ''' Takes the data folder from the saved session settings at construction, so later changes to
    ''' LocalDataPath apply only after DataPath is set again.
    ''' </summary>
    Public Sub New()

        Dim ss As New SessionSettings
        ss = SessionSettings.Load
        DataPath = ss.LocalDataPath

    End Sub


    ''' <summary>
    ''' Fills col with one BusinessObject per row of the table's view, filtered by filters and
    ''' sorted by mappings.OrderBy.
    ''' </summary>
    Public Sub GetData(ByVal table As TableEnum, ByVal mappings As FieldMappings, ByVal col As BusinessObjectCollection, Optional ByVal filters As Filters = Nothing, Optional ByVal RetrieveFromService As Boolean = False)
        ' This view may come from the shared cache, but it is a new DataView over the cached
        ' table, so the RowFilter and Sort set below do not change other readers' views.
        Dim dataview As DataView = GetDataView(table, RetrieveFromService)
        Try
            ' With no filters the RowFilter is cleared, so every row is loaded.
            If Not IsNothing(filters) Then
                dataview.RowFilter = filters.ToString
            Else
                dataview.RowFilter = ""
            End If
            ' The SQL order-by clause becomes a DataView sort by removing the lower-case words
            ' order by; for example "order by Name asc" becomes " Name asc". Upper-case ORDER BY
            ' would be left in.
            Dim sortString As String = mappings.OrderBy.ToString.Replace("order by", "")
            dataview.Sort = sortString
            Dim myDataRowView As DataRowView
            For Each myDataRowView In dataview
                ' The item type is found by reflection: the return type of the getter of the first
                ' property that the collection's type reports. A new instance of that type is
                ' created for each row.
                Dim PO As BusinessObject = CType(Activator.CreateInstance(col.GetType.GetDefaultMembers(0).ReflectedType.GetProperties()(0).GetGetMethod.ReturnType), BusinessObject)
                ' Load copies each mapped column into the object and then attaches the mappings.
                Load(myDataRowView, mappings, PO)
                col.Add(PO)
                PO = Nothing
            Next
        Catch ex As SqlClient.SqlException
            Throw
        Catch ex As Net.WebException
            Throw
        Catch ex As Exception
            ' SQL and web errors pass through unchanged; any other error is rethrown with only its
            ' message, prefixed with the method name.
            Throw New Exception("LocalReferenceData::GetData() - " & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Does the same as GetData but builds and returns a new List(Of AC), created by reflection,
    ''' instead of filling a given collection.
    ''' </summary>
    Public Function GetDataAsList(ByVal table As TableEnum, ByVal mappings As FieldMappings, ByVal AC As Type, Optional ByVal filters As Filters = Nothing, Optional ByVal RetrieveFromService As Boolean = False) As Object

        Dim dataview As DataView = GetDataView(table, RetrieveFromService)

        ' List(Of ) is the open generic type; MakeGenericType below closes it with AC, for example
        ' List(Of County) when AC is County.
        Dim GenericList As Type = GetType(List(Of )) 'List is a generic type, we should point to it's definition
        Dim ArrayOfAC(0) As Type   'the array that holds the type arguments
        ArrayOfAC(0) = AC

        Dim ListOfAcType As Type
        ListOfAcType = GenericList.MakeGenericType(ArrayOfAC)
        Dim newListOfAc As Object = Activator.CreateInstance(ListOfAcType)

        Try
            If Not IsNothing(filters) Then
                dataview.RowFilter = filters.ToString
            Else
                dataview.RowFilter = ""
            End If
            Dim sortString As String = mappings.OrderBy.ToString.Replace("order by", "")
            dataview.Sort = sortString
            Dim myDataRowView As DataRowView
            For Each myDataRowView In dataview
                ' AC must be a BusinessObject type with a public parameterless constructor, or
                ' CreateInstance or the cast fails.
                Dim PO As BusinessObject = CType(Activator.CreateInstance(AC), BusinessObject)
                Load(myDataRowView, mappings, PO)
                ' newListOfAc is typed Object, so Add is a late-bound call on the List(Of AC).
                newListOfAc.Add(PO)
                PO = Nothing
            Next
        Catch ex As SqlClient.SqlException
            Throw
        Catch ex As Net.WebException
            Throw
        Catch ex As Exception
            ' The message prefix names GetData, so errors from both methods read alike.
            Throw New Exception("LocalReferenceData::GetData() - " & ex.Message)
        End Try

        Return newListOfAc
    End Function


    ''' <summary>
    ''' Returns a view of one reference table. On an extended install that is online it reads the
    ''' memory cache, then the XML file, then the service; otherwise SystemManager supplies the
    ''' table.
    ''' </summary>
    Public Function GetDataView(ByVal table As TableEnum, Optional ByVal RetrieveFromService As Boolean = False, Optional ByVal StoreInMemoryCache As Boolean = True) As DataView

        Dim ds As DataSet = New DataSet
        Dim ss As New SessionSettings
        ' Kept only for the error message; the lookups below call GetTableName again.
        Dim TableName As String = GetTableName(table).ToLower.Trim

        Try
            ss = SessionSettings.Load
            ' Only an Extended installation that is online uses the local cache and files.
            If ss.InstallationType = SessionSettings.InstallationTypeEnum.Extended AndAlso ss.IsOnLine = True Then
                If DataPath Is Nothing Then Throw New Exception("DataPath property of class not set.")

                ' First try to see if it's in memory cache.
                Try
                    ' RetrieveFromService skips the cache, so the table is fetched again and
                    ' written before it is read.
                    If RetrieveFromService <> True Then
                        Dim dv As New DataView
                        ' The cache key is the lower-case trimmed name, the same key
                        ' RetrieveUpdates and WriteLocalData use.
                        dv.Table = mCache.Contents(GetTableName(table).ToLower.Trim)

                        If Not (dv.Table Is Nothing) Then
                            Return dv
                        End If
                    End If

                Catch ex As Exception
                    ' Any error while reading the cache is treated as a miss that forces a fresh
                    ' fetch from the service.
                    RetrieveFromService = True
                End Try

                ' GetTableName already gives a lower-case name, so this is the same file
                ' WriteLocalData writes, for example servicesite.xml in DataPath.
                Dim xmlFile As String = Path.ChangeExtension(Path.Combine(DataPath, GetTableName(table)), ".xml")

                ' RetrieveTable fetches the table, writes its XML file and removes its cache
                ' entry, so the file read next is the fresh one.
                If Not File.Exists(xmlFile) Or RetrieveFromService Then
                    RetrieveTable(GetTableName(table))
                End If

                ' ReadSchema restores the column types that WriteLocalData saved with WriteSchema.
                ds.ReadXml(xmlFile, XmlReadMode.ReadSchema)

                Dim dv2 As DataView
                dv2 = ds.Tables(0).DefaultView
                Try
                    ' Callers can pass False to read the file without putting the table in the
                    ' shared cache.
                    If StoreInMemoryCache Then
                        mCache.Assign(GetTableName(table).ToLower.Trim, dv2.Table)
                    End If
                Catch ex As Exception

                End Try

                ' A failure to store in the cache is ignored, and the view from the file is still
                ' returned.
                Return ds.Tables(0).DefaultView

            Else
                ' Other installations, and extended ones that are offline, get the table from
                ' SystemManager, with no cache or file.
                Dim opr As New SystemManager
                Return opr.GetLocalRefDataTable(GetTableName(table)).Tables(0).DefaultView

            End If

        Catch ex As Net.WebException
            Throw
        Catch ex As SqlClient.SqlException
            Throw
        Catch ex As Exception
            Throw New Exception("LocalReferenceData::GetDataView() - An exception occured on this table " & DataPath & " " & TableName & " " & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Brings the local reference data up to date. The steps run in this order: find the folder,
    ''' delete sensitive files, fix the last-sync date, fetch changed tables, cache them, save
    ''' settings, optionally delete all XML files, write each table, then make sure two tables
    ''' always have a file.
    ''' </summary>
    Public Sub RetrieveUpdates(Optional ByVal ReSet As Boolean = False)
        Dim ds As DataSet
        Dim ss As New SessionSettings
        Try
            RaiseEvent StatusChanged("Loading session settings", Status.LoadingSessionSettings)
            Dim DefaultDate As Date = New Date(1900, 1, 1)
            ss = SessionSettings.Load

            RaiseEvent StatusChanged("Verifying folder exists", Status.VerifyingFolder)
            ' Just in case the folder doesn't exist
            Dim di As DirectoryInfo = New DirectoryInfo(ss.LocalDataPath)

            ' If the configured folder is missing, the fixed install folders are tried in turn; if
            ' none exists, this is only logged and the method goes on.
            If Not di.Exists Then
                ' for some reason user changed this key. set it back to default. should be default
                di = New DirectoryInfo("c:\Program Files\Evtaren Inc. - BPDS\wic\data")
                If Not di.Exists Then
                    di = New DirectoryInfo("C:\Program Files (x86)\Evtaren Inc. - BPDS\wic\data")
                End If
                If Not di.Exists Then
                    di = New DirectoryInfo("C:\Documents and Settings\All Users\GARVANEX\wic\data")
                End If
                If Not di.Exists Then
                    di = New DirectoryInfo("C:\Users\Public\GARVANEX\wic\data")
                End If
                If Not di.Exists Then
                    WIC.Common.Logger.Write("Data directory not found in Program files, Program files (x86), all users, or Users\Public folder")
                End If
                WIC.Common.Logger.Write(System.Reflection.Assembly.GetExecutingAssembly.ToString)

            End If
            RaiseEvent StatusChanged("Removing sensitive files.", Status.RemovingSensitiveFiles)

            ' This di is the settings folder or a fallback, while the files are later written to
            ' DataPath, which resolves its own fallbacks.
            RemoveSensitiveFiles(di)
            If ss.IsOnLine = True Then
                ' A last-sync date earlier than DefaultDate is replaced by the write time of the
                ' newest XML file in the folder, or by DefaultDate when the folder has no XML
                ' files.
                If Date.Compare(ss.LastRefDataSync, DefaultDate) < 0 Then
                    Dim files() As FileInfo = di.GetFiles("*.xml")
                    If files.Length > 0 Then
                        ' Sorted by ascending write time, so the last element is the newest file.
                        Array.Sort(files, New CompareFileInfoEntries(CompareFileInfoEntries.CompareByOptions.LastWriteTime))
                        ss.LastRefDataSync = files(files.Length - 1).LastWriteTime
                    Else
                        ss.LastRefDataSync = New Date(1900, 1, 1)
                    End If
                End If
            End If
            ' Cleared first, so it reads 0 if the service call below fails.
            ResetTableCount = 0
            RaiseEvent StatusChanged("Getting updated data", Status.GettingData)


            If ss.IsOnLine = True Then
                ' A reset, through IsReset or ReSet, asks for all tables changed since
                ' DefaultDate; otherwise, online or not, the request uses LastRefDataSync.
                If IsReset = True OrElse ReSet Then
                    ServiceInstance.ResetSecurityCredentials()
                    ds = Instance.SystemServicesAgent.GetLocalRefData(DefaultDate)
                Else
                    ServiceInstance.ResetSecurityCredentials()
                    ds = Instance.SystemServicesAgent.GetLocalRefData(ss.LastRefDataSync)
                End If
            Else
                ' Credentials are reset before every service call on each branch.
                ServiceInstance.ResetSecurityCredentials()
                ds = Instance.SystemServicesAgent.GetLocalRefData(ss.LastRefDataSync)
            End If
            ' The number of tables the service returned, which is also the total passed to
            ' LocalUpdateApplied.
            ResetTableCount = ds.Tables.Count
            RaiseEvent StatusChanged("Loading data to memory", Status.LoadingData)

            Dim index As Integer
            For index = 0 To ds.Tables.Count - 1
                ' The old entry is removed before the new table is assigned, so no stale table
                ' stays under the key.
                mCache.Remove(ds.Tables(index).TableName.ToLower.Trim)
                Try
                    mCache.Assign(ds.Tables(index).TableName.ToLower.Trim, ds.Tables(index))
                Catch ex As SqlClient.SqlException
                    Throw
                Catch ex As Net.WebException
                    Throw
                Catch ex As IO.IOException
                    ' An access-denied failure to map the cache view is rethrown with the table's
                    ' name; other I/O errors pass through unchanged.
                    If ex.Message.Contains("MapViewOfFile failed: Access is denied.") Then
                        Throw New Exception("Data file error for table " & ds.Tables(index).TableName & ".", ex)
                    Else
                        Throw
                    End If
                End Try
            Next

            ' Saves the settings, including any LastRefDataSync set from the newest file above.
            ss.Save()

        Catch ex As SqlClient.SqlException
            Throw
        Catch ex As Net.WebException
            Throw
        Catch ex As Exception
            ' Here, unlike the other methods, the original exception is kept as InnerException.
            Throw New Exception("LocalReferenceData::GetUpdates() - " & ex.Message, ex)
        End Try
        ' On a reset every .xml file in DataPath is deleted after the cache is loaded and before
        ' the new files are written. Any table the service did not return is then missing from
        ' disk until it is fetched on demand.
        If ReSet = True Then
            Dim dirInfo As DirectoryInfo = New DirectoryInfo(DataPath)
            For Each fi As FileInfo In dirInfo.GetFiles
                If fi.Extension = ".xml" Then
                    fi.Delete()
                End If
            Next
        End If
        RaiseEvent StatusChanged("Writing files", Status.WritingFiles)

        ' Writes the returned tables to files and the local database; it also removes the cache
        ' entries just assigned, so the next GetDataView reads the new files.
        WriteLocalData(ds)
        ' These two tables get a file even when the service returned no changes for them.
        GetRaceEthnicity()
        GetRiskFactorThreshold()

        RaiseEvent StatusChanged("Done!", Status.Done)
    End Sub

    ''' <summary>
    ''' Deletes three named XML files from the folder if they are present; a missing file is
    ''' skipped.
    ''' </summary>
    Private Sub RemoveSensitiveFiles(ByRef DirInfo As DirectoryInfo)
        Dim DeleteList As ArrayList = New ArrayList
        DeleteList.Add("CorporateParent.xml")
        DeleteList.Add("Owner.xml")
        DeleteList.Add("VendorStamp.xml")
        Dim index As Integer
        For index = 0 To DeleteList.Count - 1
            ' GetFiles with a plain file name as the pattern returns at most that file, so only
            ' the first match is deleted.
            If DirInfo.GetFiles(DeleteList(index)).Length > 0 Then
                Dim fi() As FileInfo = DirInfo.GetFiles(DeleteList(index))
                fi(0).Delete()
            End If
        Next
    End Sub

    ''' <summary>
    ''' The table is fetched only when the file is missing; an existing file is never refreshed
    ''' here. The path is the lower-case file that WriteLocalData writes (file names keep their
    ''' case outside Windows).
    ''' </summary>
    Public Sub GetRiskFactorThreshold()
        Try
            Dim xmlFile As String = Path.Combine(DataPath, "riskfactorthreshold.xml")

            If Not File.Exists(xmlFile) Then
                ' RetrieveTable writes the file through WriteLocalData, so this also removes the
                ' table's cache entry and updates the local database.
                RetrieveTable(RiskFactorThreshold)
            End If
        Catch ex As SqlClient.SqlException
            Throw
        Catch ex As Net.WebException
            Throw
        Catch ex As Exception
            Throw New Exception("LocalReferenceData::GetRiskFactorThreshold() - " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the race and ethnicity table only when its lower-case XML file is missing; an
    ''' existing file is not refreshed here.
    ''' </summary>
    Public Sub GetRaceEthnicity()
        Try
            Dim xmlFile As String = Path.Combine(DataPath, "raceethnicity.xml")

            If Not File.Exists(xmlFile) Then
                ' Goes through WriteLocalData like every other fetch, so the file, cache entry and
                ' local database table are handled the same way.
                RetrieveTable(RaceEthnicity)
            End If
        Catch ex As SqlClient.SqlException
            Throw
        Catch ex As Net.WebException
            Throw
        Catch ex As Exception
            Throw New Exception("LocalReferenceData::GetRaceEthnicity() - " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks for the table's file under its lower-case name, built the same way WriteLocalData
    ''' builds the path.
    ''' </summary>
    Public Function DoesFileExistLocally(ByVal table As TableEnum) As Boolean
        Dim tableName As String = GetTableName(table)
        Dim myPath As String = DataPath & Path.DirectorySeparatorChar & tableName & ".xml"
        Return File.Exists(myPath)
    End Function

    Private Function GetTableName(ByVal table As TableEnum) As String
        Dim Name As String
        ' Matching is by number, so every alias in TableEnum maps to the name of the table it
        ' shares a value with.
        Select Case table
            Case TableEnum.Bmi
                Name = Bmi
            Case TableEnum.HtAge
                Name = HtAge
            Case TableEnum.LengthWeightAge
                Name = LengthWeightAge
            Case TableEnum.LgthAge
                Name = LgthAge
            Case TableEnum.PrematureLengthWeightAge
                Name = PrematureLengthWeightAge
            Case TableEnum.PrenatalWeightGain
                Name = PrenatalWeightGain
            Case TableEnum.WeightLength
                Name = WeightLength
            Case TableEnum.WtAge
                Name = WtAge
            Case TableEnum.WtHeight
                Name = WtHeight
            Case TableEnum.WtLength
                Name = WtLength
            Case TableEnum.ReferenceDictionary
                Name = ReferenceDictionary
            Case TableEnum.WicStatus
                Name = WicStatus
            Case TableEnum.StateBusinessRules
                Name = StateBusinessRules
            Case TableEnum.Agency
                Name = Agency
            Case TableEnum.ServiceSite
                Name = ServiceSite
            Case TableEnum.AppointmentResource
                Name = AppointmentResource
            Case TableEnum.AppointmentType
                Name = AppointmentType
            Case TableEnum.ClassType
                Name = ClassType
            Case TableEnum.County
                Name = County
            Case TableEnum.LocalMunicipality
                Name = LocalMunicipality
            Case TableEnum.PeerGroup
                Name = PeerGroup
            Case TableEnum.BaseFoodCategory
                Name = BaseFoodCategory
            ' FoodItemQuantity is the only case whose enum name differs from the name of its
            ' constant.
            Case TableEnum.FoodItemQuantity
                Name = FoodItemQty
            Case TableEnum.BaseFoodCombinationMaximum
                Name = BaseFoodCombinationMaximum
            Case TableEnum.FoodItemFormula
                Name = FoodItemFormula
            Case TableEnum.FoodItem
                Name = FoodItem
            Case TableEnum.BusinessDay
                Name = BusinessDay
            Case TableEnum.BusinessHour
                Name = BusinessHour
            Case TableEnum.Holiday
                Name = Holiday
            Case TableEnum.FoodPackage
                Name = FoodPackage
            Case TableEnum.FoodPackageItem
                Name = FoodPackageItem
            Case TableEnum.MilkSubstitution
                Name = MilkSubstitution
            Case TableEnum.IntrauterineWeight
                Name = IntrauterineWeight
            Case TableEnum.AgeCategory
                Name = AgeCategory
            Case TableEnum.CountyCityByZip
                Name = CountyCityByZip
            Case TableEnum.FixedLocation
                Name = FixedLocation
            Case TableEnum.HealthFacility
                Name = HealthFacility
            Case TableEnum.ImmunizationSeries
                Name = ImmunizationSeries
            Case TableEnum.IncomeEligibilityAmount
                Name = IncomeEligibilityAmount
            Case TableEnum.LegalMunicipality
                Name = LegalMunicipality
            Case TableEnum.LocalUseCaption
                Name = LocalUseCaption
            Case TableEnum.LocalUseCode
                Name = LocalUseCode
            Case TableEnum.Location
                Name = Location
            Case TableEnum.MedicalHome
                Name = MedicalHome
            Case TableEnum.OutReachAgency
                Name = OutreachAgency
            Case TableEnum.RiskfactorReference
                Name = RiskfactorReference
            Case TableEnum.Vaccine
                Name = Vaccine
            Case TableEnum.StateUseCaption
                Name = StateUseCaption
            Case TableEnum.StateUseCode
                Name = StateUseCode
            Case TableEnum.SmokingAmount
                Name = SmokingAmount
            Case TableEnum.Anemiacutoff
                Name = Anemiacutoff
            Case TableEnum.StoreType
                Name = StoreType
            Case TableEnum.OtherOwnershipStructure
                Name = OtherOwnershipStructure
            Case TableEnum.FoodDistributionItem
                Name = FoodDistributionItem
            Case TableEnum.FoodInstrumentTypeWicStatus
                Name = FoodInstrumentTypeWicStatus
            Case TableEnum.ViolationType
                Name = ViolationType
            Case TableEnum.ComplaintType
                Name = ComplaintType
            Case TableEnum.FoodInstrumentType
                Name = FoodInstrumentType
            Case TableEnum.BFContactTopic
                Name = BFContactTopic
            Case TableEnum.BFCounselor
                Name = BFCounselor
            Case TableEnum.EducationTopic
                Name = EducationTopic
            Case TableEnum.RaceEthnicity
                Name = RaceEthnicity
            Case TableEnum.PriorityPerWicStatus
                Name = PriorityPerWicStatus
            Case TableEnum.DocumentImageType
                Name = DocumentImageType
            Case TableEnum.ClinicProgram
                Name = ClinicProgram
            Case TableEnum.AgencyProgram
                Name = AgencyProgram
            Case TableEnum.StateProgram
                Name = StateProgram
            Case TableEnum.ItemPurchaseSize
                Name = ItemPurchaseSize
            Case TableEnum.OtherWicProgram
                Name = OtherWicProgram
            Case TableEnum.StateProfile
                Name = StateProfile
            Case TableEnum.DefaultFoodItem
                Name = DefaultFooditem
            Case TableEnum.VendorStamp
                Name = VendorStamp
            Case TableEnum.RiskFactorThreshold
                Name = RiskFactorThreshold
            Case TableEnum.InvalidBFCCombo
                Name = InvalidBFCCombo
            Case TableEnum.SpiritInfo
                Name = SpiritInfo
            Case TableEnum.Organization
                Name = Organization
            Case TableEnum.ReferralItems
                Name = ReferralItems
            Case TableEnum.MilkSubstitutionType
                Name = MilkSubstitutionType
            Case TableEnum.WHOWtAge
                Name = WHOWtAge
            Case TableEnum.WHOLgthAge
                Name = WHOLgthAge
            Case TableEnum.WHOWtLength
                Name = WHOWtLength
            Case TableEnum.WHOWeightLength
                Name = WHOWeightLength
            Case TableEnum.AllLocations
                Name = AllLocations
            Case TableEnum.RequiredFields
                Name = RequiredFields

            Case TableEnum.MonitorArea
                Name = MonitorArea

            ' Any number without a case, such as VendorDocTypes, gives an empty name.
            Case Else
                Name = ""
        End Select
        ' The result is always lower-case, which is the form used for every file name and cache
        ' key.
        Return Name.ToLower
    End Function

    ''' <summary>
    ''' Fills PO from one row and then attaches the mappings it was filled with.
    ''' </summary>
    Protected Sub Load(ByVal datarow As DataRowView, ByVal mappings As FieldMappings, ByVal PO As BusinessObject)
        SetProperties(datarow, mappings, PO)
        PO.FieldMappings = mappings
    End Sub

    ''' <summary>
    ''' For each mapping, reads the named column and converts the value by the property type name
    ''' before calling PO.SetValue.
    ''' </summary>
    Protected Sub SetProperties(ByVal oRow As DataRowView, ByVal fieldMappings As FieldMappings, ByVal PO As BusinessObject)
        Dim i As Integer
        Dim v As Object
        Dim fm As FieldMapping
        Dim fields As Integer = fieldMappings.Count
        For i = 0 To fields - 1
            fm = fieldMappings.Item(i)
            v = oRow.Item(fm.ColumnName)
            ' A database null becomes a default only for String (empty), Date (year 1), Decimal
            ' (0), Int32 (0) and Boolean (False); for any other type name DBNull.Value is passed
            ' on.
            If IsDBNull(v) Then
                If fm.PropertyType = "String" Then
                    v = ""
                ElseIf fm.PropertyType = "Date" Then
                    v = New Date(1, 1, 1)
                ElseIf fm.PropertyType = "Decimal" Then
                    v = 0D
                ElseIf fm.PropertyType = "Int32" Then
                    v = Convert.ToInt32(0)
                ElseIf fm.PropertyType = "Boolean" Then
                    v = False
                End If
            Else
                ' A character column maps to Boolean only when it holds exactly Y; for example N,
                ' y or an empty string all give False.
                If fm.PropertyType = "Boolean" AndAlso (fm.DatabaseType = DataType.Char OrElse fm.DatabaseType = DataType.VarChar) Then
                    v = IIf(v = "Y", True, False)
                ElseIf fm.PropertyType = "Integer" AndAlso fm.DatabaseType = DataType.Number Then
                    v = Convert.ToInt32(v)
                ElseIf fm.PropertyType = "Double" AndAlso fm.DatabaseType = DataType.Number Then
                    v = Convert.ToDouble(v)
                ElseIf fm.PropertyType = "Int32" AndAlso fm.DatabaseType = DataType.Number Then
                    v = Convert.ToInt32(v)
                ElseIf fm.PropertyType = "Long" AndAlso fm.DatabaseType = DataType.Number Then
                    v = Convert.ToInt64(v)
                ElseIf fm.PropertyType = "String" AndAlso fm.DatabaseType = DataType.Number Then
                    v = Convert.ToString(v)
                End If
            End If
            ' The type names tested are strings such as String or Int32, so a mapping whose name
            ' matches none of them is passed through unconverted.
            PO.SetValue(fm.PropertyName, v)
        Next
    End Sub

    ''' <summary>
    ''' For each table in ds: writes its XML file with schema, removes its cache entry, updates the
    ''' local database and raises LocalUpdateApplied with a running count.
    ''' </summary>
    Private Sub WriteLocalData(ByVal ds As DataSet)
        Dim strFile As String = String.Empty
        Try
            Dim i As Integer = 0
            Dim _ds As DataSet
            For Each tab As DataTable In ds.Tables
                ' The file name goes out as a status message, so a listener can show which table
                ' is being written.
                RaiseEvent StatusChanged(tab.TableName.ToLower.Trim & ".xml", Status.Miscellaneous)
                _ds = New DataSet
                ' A DataTable can belong to only one DataSet, so a copy is added to the new
                ' DataSet that holds just this table.
                _ds.Tables.Add(tab.Copy)
                'need to check if the file is writable. if not then make it writable
                strFile = DataPath & Path.DirectorySeparatorChar & tab.TableName.ToLower.Trim & ".xml"
                ' A read-only file would make WriteXml fail.
                If File.Exists(strFile) Then
                    Dim fi As New FileInfo(strFile)
                    ' The ReadOnly flag is cleared whenever it is set, and any other flags
                    ' such as Archive are kept.
                    If (fi.Attributes And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
                        fi.Attributes = fi.Attributes And Not FileAttributes.ReadOnly
                    End If
                End If

                ' The file is overwritten each time, and its schema is kept so that GetDataView
                ' can read the types back.
                _ds.WriteXml(strFile, XmlWriteMode.WriteSchema)
                ' Removing the entry makes the next GetDataView reload this table from the new
                ' file.
                mCache.Remove(tab.TableName.ToLower.Trim)

                ' Runs after the file is written, so a database error can leave the file new while
                ' the database table is not.
                UpdateLocalTable(tab)
                i = i + 1
                ' i counts tables done, so a DataSet of 3 tables raises this with (1, 3), (2, 3)
                ' and (3, 3).
                RaiseEvent LocalUpdateApplied(CInt(i), ds.Tables.Count)
            Next
        Catch ex As SqlClient.SqlException
            Throw
        Catch ex As Net.WebException
            Throw
        Catch ex As Exception
            ' strFile holds the last path tried, so the message names the file that was being
            ' written.
            Throw New Exception("LocalRefernceData::WriteLocalData() - Error occured while attempting to write " & strFile & ". " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Replaces every row of the matching table in a local SQL Server database, but only on an
    ''' extended online install with T1 set and a file named LocalDB beside the assembly.
    ''' </summary>
    Private Sub UpdateLocalTable(ByVal table As DataTable)

        Dim ss As SessionSettings = SessionSettings.Load

        If (ss.IsOnLine AndAlso ss.InstallationType = SessionSettings.InstallationTypeEnum.Extended) Then

            If ss.T1.Length > 0 Then
                If System.IO.File.Exists(Path.Combine(Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location), "LocalDB")) Then

                    Dim db As SQLServerHelper = Nothing
                    Try
                        Dim crypto As New CryptographicProvider

                        Dim V1, V2 As String
                        V1 = String.Empty
                        V2 = String.Empty
                        ' GetParts fills V1 and V2, which are passed to every Decrypt call below.
                        Common.Utilities.GetParts(V1, V2)

                        ' The four connection settings are decrypted from T1 to T4, and the
                        ' current thread's identity name is passed as the user.
                        db = New SQLServerHelper(crypto.Decrypt(ss.T1, V1, V2), _
                                               Thread.CurrentPrincipal.Identity.Name, _
                                               crypto.Decrypt(ss.T2, V1, V2), _
                                               crypto.Decrypt(ss.T3, V1, V2), _
                                               crypto.Decrypt(ss.T4, V1, V2))


                        ' One script deletes the table's rows and inserts all new rows, so it runs
                        ' as a single command.
                        Dim cmd As String = GenerateTableInserts(table)
                        ' The whole script runs in one transaction; an error rolls back, so the
                        ' old rows stay.
                        db.BeginTrans()

                        db.ExecuteNonQuery(cmd)
                        db.CommitTrans()

                    Catch ex As SqlClient.SqlException
                        If Not db Is Nothing AndAlso db.inTransaction Then
                            db.RollbackTrans()
                        End If
                        Throw
                    Catch ex As Net.WebException
                        If Not db Is Nothing AndAlso db.inTransaction Then
                            db.RollbackTrans()
                        End If
                        Throw
                    Catch ex As Exception
                        If Not db Is Nothing AndAlso db.inTransaction Then
                            db.RollbackTrans()
                        End If
                    Finally
                        ' The connection is closed only when no transaction is still open.
                        If Not db Is Nothing AndAlso db.inTransaction = False Then
                            If db.DatabaseConnection.State = ConnectionState.Open Then
                                db.DatabaseConnection.Close()
                            End If
                        End If
                    End Try

                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Generate insert statements for each row in the specified table. Then the table is updated in one transaction.
    ''' </summary>
    Private Function GenerateTableInserts(ByVal Table As DataTable) As String

        ' statements gathers every row's INSERT; sb holds the INSERT template for one row, with a
        ' [Values] placeholder.
        Dim statements As New StringBuilder
        Dim sb As New StringBuilder
        sb.Append("INSERT INTO [")
        ' A ] inside a table or column name is doubled, so the name stays a single bracketed
        ' identifier.
        sb.Append(Table.TableName.Replace("]", "]]"))
        sb.Append("] (")
        Dim dc As DataColumn
        For Each dc In Table.Columns
            sb.Append("[")
            sb.Append(dc.ColumnName.Replace("]", "]]"))
            sb.Append("],")
        Next

        ' Drops the trailing comma after the last column.
        sb.Length = sb.Length - 1
        sb.Append(")")

        sb.Append(" VALUES ([Values]);")
        sb.Append(vbCrLf)


        Dim dr As DataRow
        ' Each row replaces the placeholder with its values; for example columns Id and Name with
        ' a row of 5 and O'Brien give INSERT INTO [County] ([Id],[Name]) VALUES (5,'O''Brien');.
        For Each dr In Table.Rows
            Dim sbValues As New StringBuilder
            For Each dc In Table.Columns
                sbValues.Append(GetValueForTableInsertStatement(dc.DataType.ToString, dr.Item(dc.Ordinal)))
                sbValues.Append(",")
            Next
            sbValues.Length = sbValues.Length - 1
            ' An empty table adds no INSERT lines, so the script only deletes the old rows.
            statements.Append(sb.ToString.Replace("[Values]", sbValues.ToString))
        Next

        ' The inserts are inserted in front of in reverse order, so the script starts by turning
        ' off constraint checks on all tables, then deletes the table's rows.
        statements.Insert(0, vbCrLf)
        statements.Insert(0, "delete from [TableName];".Replace("[TableName]", "[" & Table.TableName.Replace("]", "]]") & "]"))
        statements.Insert(0, "exec sp_MSforeachtable 'alter table ?  nocheck CONSTRAINT ALL;'".Replace("[TableName]", Table.TableName))
        ' Constraint checks are turned back on for all tables at the end of the script.
        statements.Append("exec sp_MSforeachtable 'alter table ?  check CONSTRAINT ALL;'".Replace("[TableName]", Table.TableName))

        Return statements.ToString
    End Function

    ''' <summary>
    ''' Get value in the proper format so that the string can be used in the insert statement for the table (in case it is needed).
    ''' Look at the type of the DataColumn. Then return the Value with quotes or whatever is needed to make the generated insert statement run properly.
    ''' </summary>
    Private Function GetValueForTableInsertStatement(ByVal DataTypeName As String, ByVal Value As Object) As String

        ' Database nulls become the unquoted word NULL.
        If Value Is DBNull.Value Then
            Return "NULL"
        End If


        ' DataTypeName is the full .NET type name, such as System.Int32. Numbers are written
        ' in the invariant culture.
        Select Case DataTypeName.ToLower
            ' The invariant culture writes a decimal point, so 1.5 stays 1.5 under any regional
            ' setting.
            Case "system.int", "system.decimal", "system.int16", "system.single", "system.double", "system.int32", "system.int64"
                Return Convert.ToString(Value, System.Globalization.CultureInfo.InvariantCulture)

            ' Strings are quoted, with each single quote doubled; for example it's becomes
            ' 'it''s'.
            Case "system.string"
                Return "'" & Value.ToString.Replace("'", "''") & "'"

            Case "system.datetime", "system.date"
                ' A value in a date column must be a DateTime, or the cast throws.
                Dim tmpDate As DateTime = CType(Value, DateTime)
                ' Uses a 12-hour clock with an AM/PM marker, in the invariant culture, so the / separator
                ' and the marker are always written.
                Return "'" & tmpDate.ToString("yyyy/MM/dd hh:mm:ss tt", System.Globalization.CultureInfo.InvariantCulture) & "'"
            Case "system.boolean"
                ' Booleans become 1 or 0, as used for SQL Server bit columns.
                Return IIf(CBool(Value), "1", "0").ToString
            ' Any other type puts the word NOTSUPPORTED into the statement as is.
            Case Else
                ' Unsupported type
                Return "NOTSUPPORTED"
        End Select
    End Function


    ''' <summary>
    ''' Fetches one table from the service by its name and then writes it through WriteLocalData.
    ''' </summary>
    Private Sub RetrieveTable(ByVal tablename As String)
        Dim ds As DataSet
        Try
            ' SQL and web errors pass through; any other error is rethrown with its message under
            ' the RetreiveFile name.
            ds = Instance.SystemServicesAgent.GetLocalRefDataTable(tablename)
        Catch ex As SqlClient.SqlException
            Throw
        Catch ex As Net.WebException
            Throw
        Catch ex As Exception
            Throw New Exception("LocalReferenceData::RetreiveFile() - " & ex.Message)
        End Try

        ' Errors from writing are not wrapped here; WriteLocalData raises its own message.
        WriteLocalData(ds)

    End Sub

End Class
