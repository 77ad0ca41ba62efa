' Holds a download-settings record, a collection that finds records by ID, and a helper that works
' out which preload tables need updating when settings change. PreloadTableDataUpdatesNeeded keeps
' seven change flags, filled in one of four ways. CalculatePreloadTableDataChangeList looks up two
' settings IDs in a MIMETO_DownloadSettingss and compares every field. Compare2 applies
' increase-only rules, Compare1 OR-merges another instance, and a fixed preset covers a clinic
' newly marked downloadable. Callers then read the flags as a single boolean or as a
' comma-separated Y/N string, and the collected clinic IDs as a quoted comma-separated list.
Imports DRALENIA.BPDS
Imports Ralrivel.DataSynchronizationMIMETO.Mapping

<Serializable()> _
Public Class MIMETO_DownloadSettings
    Inherits BusinessObject

#Region " Variables "
    Private mDownloadSettingsID As Integer
    Private mDescription As String
    Private mCertHistNum As Integer
    Private mBenefitHistNum As Integer
    ''' <summary>
    ''' These three fields, like mActive, hold Y/N text that the matching ...BOOL properties read
    ''' and write.
    ''' </summary>
    Private mDownloadAlertData As String
    Private mDownloadHouseholdHistoryData As String
    Private mDownloadTransferHistoryData As String
    Private mDownloadImagesSelectedClinic As Integer
    Private mDownloadImagesSkeletonClinic As Integer
    Private mActive As String
    Private mCreateUserID As String
    Private mCreateDate As Date
    Private mModifyUserID As String
    Private mModifyDate As Date
#End Region

#Region " Properties "
    Public Property DownloadSettingsID As Integer
        Get
            Return mDownloadSettingsID
        End Get
        Set(ByVal Value As Integer)
            mDownloadSettingsID = Value
        End Set
    End Property
    Public Property Description As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property
    Public Property CertHistNum As Integer
        Get
            Return mCertHistNum
        End Get
        Set(ByVal Value As Integer)
            mCertHistNum = Value
        End Set
    End Property
    Public Property BenefitHistNum As Integer
        Get
            Return mBenefitHistNum
        End Get
        Set(ByVal Value As Integer)
            mBenefitHistNum = Value
        End Set
    End Property
    Public Property DownloadAlertData As String
        Get
            Return mDownloadAlertData
        End Get
        Set(ByVal Value As String)
            mDownloadAlertData = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns True only when the stored text uppercases to "Y", so "y" counts while "N", "" and
    ''' any other text give False. Setting writes "Y" or "N". A Nothing value makes the getter
    ''' throw. The other ...BOOL properties work the same way.
    ''' </summary>
    Public Property DownloadAlertDataBOOL As Boolean
        Get
            Return IIf(mDownloadAlertData.ToUpper = "Y", True, False)
        End Get
        Set(Value As Boolean)
            mDownloadAlertData = IIf(Value, "Y", "N")
        End Set
    End Property
    Public Property DownloadHouseholdHistoryData As String
        Get
            Return mDownloadHouseholdHistoryData
        End Get
        Set(ByVal Value As String)
            mDownloadHouseholdHistoryData = Value
        End Set
    End Property
    Public Property DownloadHouseholdHistoryDataBOOL As Boolean
        Get
            Return IIf(mDownloadHouseholdHistoryData.ToUpper = "Y", True, False)
        End Get
        Set(Value As Boolean)
            mDownloadHouseholdHistoryData = IIf(Value, "Y", "N")
        End Set
    End Property
    Public Property DownloadTransferHistoryData As String
        Get
            Return mDownloadTransferHistoryData
        End Get
        Set(ByVal Value As String)
            mDownloadTransferHistoryData = Value
        End Set
    End Property
    Public Property DownloadTransferHistoryDataBOOL As Boolean
        Get
            Return IIf(mDownloadTransferHistoryData.ToUpper = "Y", True, False)
        End Get
        Set(Value As Boolean)
            mDownloadTransferHistoryData = IIf(Value, "Y", "N")
        End Set
    End Property
    Public Property DownloadImagesSelectedClinic As Integer
        Get
            Return mDownloadImagesSelectedClinic
        End Get
        Set(ByVal Value As Integer)
            mDownloadImagesSelectedClinic = Value
        End Set
    End Property
    Public Property DownloadImagesSkeletonClinic As Integer
        Get
            Return mDownloadImagesSkeletonClinic
        End Get
        Set(ByVal Value As Integer)
            mDownloadImagesSkeletonClinic = Value
        End Set
    End Property
    Public Property Active As String
        Get
            Return mActive
        End Get
        Set(ByVal Value As String)
            mActive = Value
        End Set
    End Property
    Public Property ActiveBOOL As Boolean
        Get
            Return IIf(mActive.ToUpper = "Y", True, False)
        End Get
        Set(Value As Boolean)
            mActive = IIf(Value, "Y", "N")
        End Set
    End Property
    Public Property CreateUserID As String
        Get
            Return mCreateUserID
        End Get
        Set(ByVal Value As String)
            mCreateUserID = Value
        End Set
    End Property
    Public Property CreateDate As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property
    Public Property ModifyUserID As String
        Get
            Return mModifyUserID
        End Get
        Set(ByVal Value As String)
            mModifyUserID = Value
        End Set
    End Property
    Public Property ModifyDate As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property
#End Region

    Public Sub New()
        InitObject()
    End Sub

    ''' <summary>
    ''' Passes the mappings from MIMETO_DownloadSettingsMapping to FieldValues.Load, then sets
    ''' defaults: numbers to 0, text to empty and Active to "Y". A new instance therefore reads
    ''' ActiveBOOL as True and the three download ...BOOL properties as False.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = MIMETO_DownloadSettingsMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mDownloadSettingsID = 0
        mDescription = ""
        mCertHistNum = 0
        mBenefitHistNum = 0
        mDownloadAlertData = ""
        mDownloadHouseholdHistoryData = ""
        mDownloadTransferHistoryData = ""
        mDownloadImagesSelectedClinic = 0
        mDownloadImagesSkeletonClinic = 0
        mActive = "Y"
        mCreateUserID = ""
        mCreateDate = Nothing
        mModifyUserID = ""
        mModifyDate = Nothing

    End Sub

    Public Overrides Sub Verify()

    End Sub
End Class

Public Class PreloadTableDataUpdatesNeeded

    ''' <summary>
    ''' CalculatePreloadTableDataChangeList looks up both of these IDs. Both default to 0, so they
    ''' must be assigned before that call.
    ''' </summary>
    Public DownloadSettingsIDNewValue As Integer
    Public DownloadSettingsIDOriginalValue As Integer

    ''' <summary>
    ''' Each entry has already been quoted by AddClinicID, and GetClinicListForSP joins them.
    ''' </summary>
    Public MIMETOClinicIDList As New List(Of String)

    Private mIncludeImagesForMIMETOClinicsChanged As Boolean = False
    Private mIncludeImagesForSkeletonClinicsChanged As Boolean = False
    Private mAlertsChanged As Boolean = False
    Private mCertHistoryNumberOfCertificationsChanged As Boolean = False
    Private mHouseholdHistoryChanged As Boolean = False
    Private mTransferHistoryChanged As Boolean = False
    Private mBenefitHistoryLastXCertificationsChanged As Boolean = False

    ''' <summary>
    ''' Both IDs must exist in the passed collection. GetByDownloadSettingsID returns Nothing on a
    ''' miss, and the member reads in CalculatePreloadTableDataChangeListValues then throw a
    ''' NullReferenceException.
    ''' </summary>
    Public Sub CalculatePreloadTableDataChangeList(bos_ALL_MIMETO_DownloadSettings As MIMETO_DownloadSettingss)

        'Procedure Level Variables
        Dim bo_MIMETO_DownloadSettings_Original As MIMETO_DownloadSettings
        Dim bo_MIMETO_DownloadSettings_New As MIMETO_DownloadSettings

        ' get original settings and new settings
        bo_MIMETO_DownloadSettings_Original = bos_ALL_MIMETO_DownloadSettings.GetByDownloadSettingsID(DownloadSettingsIDOriginalValue)
        bo_MIMETO_DownloadSettings_New = bos_ALL_MIMETO_DownloadSettings.GetByDownloadSettingsID(DownloadSettingsIDNewValue)

        ' do the compare and set values of bool variables for each table (done in other sub proc)
        CalculatePreloadTableDataChangeListValues(bo_MIMETO_DownloadSettings_Original, bo_MIMETO_DownloadSettings_New)

    End Sub
    ''' <summary>
    ''' Overwrites all seven flags. Each becomes True on any difference in either direction and
    ''' False when the values are equal, so earlier flag values are lost. Example: CertHistNum going
    ''' from 3 to 2 sets CertHistoryNumberOfCertificationsChanged to True, which Compare2 would not.
    ''' The Y/N fields are compared as raw text, not through the ...BOOL properties.
    ''' </summary>
    Public Sub CalculatePreloadTableDataChangeListValues(pOrigMIMETOSettings As MIMETO_DownloadSettings, pNewMIMETOSettings As MIMETO_DownloadSettings)
        With pOrigMIMETOSettings
            IncludeImagesForMimetoClinicsChanged = IIf(.DownloadImagesSelectedClinic = pNewMIMETOSettings.DownloadImagesSelectedClinic, False, True)
            IncludeImagesForSkeletonClinicsChanged = IIf(.DownloadImagesSkeletonClinic = pNewMIMETOSettings.DownloadImagesSkeletonClinic, False, True)
            AlertsChanged = IIf(.DownloadAlertData = pNewMIMETOSettings.DownloadAlertData, False, True)
            CertHistoryNumberOfCertificationsChanged = IIf(.CertHistNum = pNewMIMETOSettings.CertHistNum, False, True)
            HouseholdHistoryChanged = IIf(.DownloadHouseholdHistoryData = pNewMIMETOSettings.DownloadHouseholdHistoryData, False, True)
            TransferHistoryChanged = IIf(.DownloadTransferHistoryData = pNewMIMETOSettings.DownloadTransferHistoryData, False, True)
            BenefitHistoryLastXCertificationsChanged = IIf(.BenefitHistNum = pNewMIMETOSettings.BenefitHistNum, False, True)
        End With
    End Sub


    'Rule To Compare to see if need to update preloadtables:
    '-	Image Download - At Office – Check if setting was were less than the default and set to greater. (can’t go less than default) 
    '-	Alerts – Only if change from N to Y 
    '-	CERT_HIST table stores the last X certifications (X= setting number).  If change from X to Y, only add the newly downloaded certs between X and Y.  We don’t need to add this if settings decrease.
    '-	BNFT_HIST table stores the last X certifications (X= setting number).  If change from X to Y, only add the newly downloaded certs between X and Y.  We don’t need to add this if settings decrease.
    '-	HH_HIST table – only download if change from N to Y
    '-	TRNFR_HIST table – only download if change from N to Y
    Public Sub Compare2(NewSet As MIMETO_DownloadSettings, OrigSet As MIMETO_DownloadSettings)

        ' Takes the new settings first and the original second, the reverse order of
        ' CalculatePreloadTableDataChangeListValues. Flags are only ever set to True here, never
        ' cleared, so results from earlier calls survive; start from a fresh instance when that is
        ' not wanted. Example: DownloadImagesSelectedClinic going from 2 to 5 sets the flag, while
        ' 5 to 2 leaves it unchanged.
        If NewSet.DownloadImagesSelectedClinic > OrigSet.DownloadImagesSelectedClinic Then IncludeImagesForMimetoClinicsChanged = True
        If NewSet.DownloadImagesSkeletonClinic > OrigSet.DownloadImagesSkeletonClinic Then IncludeImagesForSkeletonClinicsChanged = True

        ' These comparisons are exact, so only "N" to "Y" counts; "" to "Y" or "n" to "Y" sets
        ' nothing.
        If NewSet.DownloadAlertData = "Y" And OrigSet.DownloadAlertData = "N" Then AlertsChanged = True
        If NewSet.DownloadHouseholdHistoryData = "Y" And OrigSet.DownloadHouseholdHistoryData = "N" Then HouseholdHistoryChanged = True
        If NewSet.DownloadTransferHistoryData = "Y" And OrigSet.DownloadTransferHistoryData = "N" Then TransferHistoryChanged = True

        ' Example: CertHistNum going from 3 to 5 sets the flag, while 5 to 3 or 5 to 5 does not.
        If NewSet.CertHistNum > OrigSet.CertHistNum Then CertHistoryNumberOfCertificationsChanged = True
        If NewSet.BenefitHistNum > OrigSet.BenefitHistNum Then BenefitHistoryLastXCertificationsChanged = True

    End Sub

    ''' <summary>
    ''' Merges another instance's flags into this one by OR and never clears any, so a flag stays
    ''' True once any merged instance had it set. The clinic ID list and the settings IDs are not
    ''' merged. pCompare must not be Nothing.
    ''' </summary>
    Public Sub Compare1(pCompare As PreloadTableDataUpdatesNeeded)
        With pCompare
            If .IncludeImagesForMimetoClinicsChanged Then IncludeImagesForMimetoClinicsChanged = True
            If .IncludeImagesForSkeletonClinicsChanged Then IncludeImagesForSkeletonClinicsChanged = True
            If .AlertsChanged Then AlertsChanged = True
            If .CertHistoryNumberOfCertificationsChanged Then CertHistoryNumberOfCertificationsChanged = True
            If .HouseholdHistoryChanged Then HouseholdHistoryChanged = True
            If .TransferHistoryChanged Then TransferHistoryChanged = True
            If .BenefitHistoryLastXCertificationsChanged Then BenefitHistoryLastXCertificationsChanged = True
        End With
    End Sub


    ''' <summary>
    ''' Wraps the ID in single quotes exactly as given, so ABC is stored as 'ABC'. Duplicates are
    ''' kept.
    ''' </summary>
    Public Sub AddClinicID(pClinicIDAsSimpleString As String)

        MIMETOClinicIDList.Add("'" & pClinicIDAsSimpleString & "'")

    End Sub

    ''' <summary>
    ''' Joins the quoted IDs with commas, for example 'ABC','DEF'. An empty list gives an empty
    ''' string.
    ''' </summary>
    Public ReadOnly Property GetClinicListForSP As String
        Get
            Return String.Join(",", MIMETOClinicIDList.ToArray)
        End Get
    End Property

    ''' <summary>
    ''' True when at least one of the seven flags is set. Or evaluates every operand, which does no
    ''' harm here because each one is a plain property read.
    ''' </summary>
    Public ReadOnly Property ChangeListHasTrueValues As Boolean
        Get
            Return _
            IncludeImagesForMimetoClinicsChanged Or
            IncludeImagesForSkeletonClinicsChanged Or
            AlertsChanged Or
            CertHistoryNumberOfCertificationsChanged Or
            HouseholdHistoryChanged Or
            TransferHistoryChanged Or
            BenefitHistoryLastXCertificationsChanged
        End Get
    End Property

    Public ReadOnly Property GetChangeListForSP As String
        Get
            ' Positional list of seven Y/N values in this fixed order: MIMETO images, skeleton
            ' images, alerts, cert history, household history, transfer history, benefit history.
            ' Reordering changes what each position means to its reader. After
            ' SetChangeListForClinicMarkedAsDownloadable the result is N,Y,N,Y,Y,Y,Y.
            Dim s As String() = {
                     IIf(IncludeImagesForMimetoClinicsChanged, "Y", "N"),
                     IIf(IncludeImagesForSkeletonClinicsChanged, "Y", "N"),
                     IIf(AlertsChanged, "Y", "N"),
                     IIf(CertHistoryNumberOfCertificationsChanged, "Y", "N"),
                     IIf(HouseholdHistoryChanged, "Y", "N"),
                     IIf(TransferHistoryChanged, "Y", "N"),
                     IIf(BenefitHistoryLastXCertificationsChanged, "Y", "N")
                    }
            ' With no flags set, this returns N,N,N,N,N,N,N.
            Return String.Join(",", s)
        End Get
    End Property

    ''' <summary>
    ''' These seven flags are the state that ChangeListHasTrueValues and GetChangeListForSP read.
    ''' Within this class, only CalculatePreloadTableDataChangeListValues and
    ''' SetChangeListForClinicMarkedAsDownloadable ever set them back to False.
    ''' </summary>
    Public Property IncludeImagesForMimetoClinicsChanged As Boolean
        Get
            Return mIncludeImagesForMIMETOClinicsChanged
        End Get
        Set(value As Boolean)
            mIncludeImagesForMIMETOClinicsChanged = value
        End Set
    End Property

    Public Property IncludeImagesForSkeletonClinicsChanged As Boolean
        Get
            Return mIncludeImagesForSkeletonClinicsChanged
        End Get
        Set(Value As Boolean)
            mIncludeImagesForSkeletonClinicsChanged = Value
        End Set
    End Property

    Public Property AlertsChanged As Boolean
        Get
            Return mAlertsChanged
        End Get
        Set(value As Boolean)
            mAlertsChanged = value
        End Set
    End Property

    Public Property CertHistoryNumberOfCertificationsChanged As Boolean
        Get
            Return mCertHistoryNumberOfCertificationsChanged
        End Get
        Set(value As Boolean)
            mCertHistoryNumberOfCertificationsChanged = value
        End Set
    End Property

    Public Property HouseholdHistoryChanged As Boolean
        Get
            Return mHouseholdHistoryChanged
        End Get
        Set(value As Boolean)
            mHouseholdHistoryChanged = value
        End Set
    End Property

    Public Property TransferHistoryChanged As Boolean
        Get
            Return mTransferHistoryChanged
        End Get
        Set(value As Boolean)
            mTransferHistoryChanged = value
        End Set
    End Property

    Public Property BenefitHistoryLastXCertificationsChanged As Boolean
        Get
            Return mBenefitHistoryLastXCertificationsChanged
        End Get
        Set(value As Boolean)
            mBenefitHistoryLastXCertificationsChanged = value
        End Set
    End Property

    ''' <summary>
    ''' Replaces all seven flags with a fixed preset, whatever earlier comparisons produced.
    ''' MIMETO-clinic images and alerts are left False, and the other five flags are set True.
    ''' </summary>
    Public Sub SetChangeListForClinicMarkedAsDownloadable()
        IncludeImagesForMimetoClinicsChanged = False
        IncludeImagesForSkeletonClinicsChanged = True
        AlertsChanged = False
        CertHistoryNumberOfCertificationsChanged = True
        HouseholdHistoryChanged = True
        TransferHistoryChanged = True
        BenefitHistoryLastXCertificationsChanged = True
    End Sub

End Class
''' <summary>
''' Item uses Shadows, so it hides every base member named Item, not only the integer overload. The
''' cast throws an InvalidCastException for an element of another type.
''' </summary>
Public Class MIMETO_DownloadSettingss
    Inherits BusinessObjectCollection

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As MIMETO_DownloadSettings
        Get
            Return CType(MyBase.Item(index), MIMETO_DownloadSettings)
        End Get
    End Property
    ''' <summary>
    ''' Scans in order and returns the first record with the given ID, or Nothing when none matches.
    ''' This differs from the clinic lookup by ID, which returns a blank object on a miss.
    ''' </summary>
    Public ReadOnly Property GetByDownloadSettingsID(ByVal nDownloadSettingsID As Integer) As MIMETO_DownloadSettings
        Get
            For Each d As MIMETO_DownloadSettings In Me
                If d.DownloadSettingsID = nDownloadSettingsID Then
                    Return d
                End If
            Next

            Return Nothing
        End Get
    End Property
End Class
