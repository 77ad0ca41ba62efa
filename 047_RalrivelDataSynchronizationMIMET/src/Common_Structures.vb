Option Strict On
Imports System
Imports Ralrivel.DataSynchronizationMIMETO.Mapping
Imports System.Collections.ObjectModel
Imports System.Xml.Serialization

''' <summary>
''' Collection of MIMETO_ClinicDownloadSettings records; it adds nothing to Collection(Of T).
''' </summary>
<Serializable()> Public Class MIMETO_ClinicDownloadSettingss
    Inherits Collection(Of MIMETO_ClinicDownloadSettings)
End Class

''' <summary>
''' Links one clinic to one download-settings row. Only MimetoClinicID and DownloadSettingsID
''' changes set Dirty.
''' </summary>
<Serializable()> Public Class MIMETO_ClinicDownloadSettings

#Region "Constructors"
    ''' <summary>
    ''' Strings start as "" rather than Nothing, so the first MimetoClinicID set can call ToUpper
    ''' on the stored value. DownloadSettingsID starts at 0, not the module default. Dirty
    ''' starts False, so a new object counts as unchanged until a tracked property changes.
    ''' </summary>
    Public Sub New()
        Me.mClinicDownloadSettingsID = 0
        Me.mMimetoClinicID = ""
        Me.mDownloadSettingsID = 0

        Me.mCreateUserID = ""
        Me.mCreateDate = Date.MinValue
        Me.mModifyUserID = ""
        Me.mModifyDate = Date.MinValue
        Me.mDirty = False

    End Sub
#End Region

#Region "Public Properties"
    'Primary Key(s)
    Public Property ClinicDownloadSettingsID() As Integer
        Get
            Return Me.mClinicDownloadSettingsID
        End Get
        Set(ByVal Value As Integer)
            Me.mClinicDownloadSettingsID = Value
        End Set
    End Property
    Public Property MimetoClinicID() As String
        Get
            ' The value is uppercased on read as well as on write, so callers always see
            ' uppercase.
            Return Me.mMimetoClinicID.ToUpper
        End Get
        Set(ByVal Value As String)
            ' The comparison ignores case, so setting "abc" over a stored "ABC" leaves Dirty
            ' alone. A Nothing value throws here, because ToUpper is called on it.
            If Me.mMimetoClinicID.ToUpper <> Value.ToUpper Then
                Me.mDirty = True
                Me.mMimetoClinicID = Value.ToUpper
            End If
        End Set
    End Property

    'Lookup(s)
    Public Property DownloadSettingsID() As Integer
        Get
            Return Me.mDownloadSettingsID
        End Get
        Set(ByVal Value As Integer)
            ' Dirty is set only on a real change, so assigning the same ID again keeps a clean
            ' record clean.
            If Me.mDownloadSettingsID <> Value Then
                Me.mDirty = True
                Me.mDownloadSettingsID = Value
            End If
        End Set
    End Property


    'Additional Properties
    Public Property CreateUserID() As String
        Get
            Return Me.mCreateUserID
        End Get
        Set(ByVal Value As String)
            ' The audit fields here and below never touch Dirty, so stamping them does not
            ' mark the record as changed.
            Me.mCreateUserID = Value
        End Set
    End Property
    Public Property CreateDate() As Date
        Get
            Return Me.mCreateDate
        End Get
        Set(ByVal Value As Date)
            Me.mCreateDate = Value
        End Set
    End Property
    Public Property ModifyUserID() As String
        Get
            Return Me.mModifyUserID
        End Get
        Set(ByVal Value As String)
            Me.mModifyUserID = Value
        End Set
    End Property
    Public Property ModifyDate() As Date
        Get
            Return Me.mModifyDate
        End Get
        Set(ByVal Value As Date)
            Me.mModifyDate = Value
        End Set
    End Property
    ''' <summary>
    ''' The setters above only ever set this to True. Setting False here is the only way to
    ''' clear it.
    ''' </summary>
    Public Property Dirty() As Boolean
        Get
            Return Me.mDirty
        End Get
        Set(ByVal Value As Boolean)
            Me.mDirty = Value
        End Set
    End Property

#End Region

#Region "Public Shared Properties"
    ''' <summary>
    ''' Returns the module constant MIMETO_ClinicDownloadSettings_DEFAULT_DownloadSettingsID (1).
    ''' The constructor does not apply it, so callers must assign it themselves.
    ''' </summary>
    Public ReadOnly Property DefaultDownloadSettingsIDForNewRecord() As Integer
        Get
            Return MIMETO_ClinicDownloadSettings_DEFAULT_DownloadSettingsID
        End Get
    End Property

#End Region

#Region "Private Member Variables"

    'Primary Key(s)
    Private mClinicDownloadSettingsID As Integer
    Private mMimetoClinicID As String

    'Lookup(s)
    Private mDownloadSettingsID As Integer

    Private mCreateUserID As String
    Private mCreateDate As Date
    Private mModifyUserID As String
    Private mModifyDate As Date
    Private mDirty As Boolean

#End Region

End Class

''' <summary>
''' Collection of clinic/settings view rows.
''' </summary>
<Serializable()> Public Class MIMETO_ClinicsAndDownloadSettingsUserViews
    Inherits Collection(Of MIMETO_ClinicsAndDownloadSettingsUserView)
End Class

''' <summary>
''' A view row with no dirty tracking. Unlike MIMETO_ClinicDownloadSettings, MimetoClinicId keeps the
''' case it was given.
''' </summary>
<Serializable()> Public Class MIMETO_ClinicsAndDownloadSettingsUserView

    Public Sub New()
        Me.mMimetoClinicId = ""
        Me.mAgencyName = ""
        Me.mServiceSiteName = ""
        Me.mDownloadSettingsID = 0
    End Sub


#Region "Public Properties"
    'Primary Key(s)
    Public Property MimetoClinicId() As String
        Get
            Return Me.mMimetoClinicId
        End Get
        Set(ByVal Value As String)
            Me.mMimetoClinicId = Value
        End Set
    End Property
    Public Property AgencyName() As String
        Get
            Return Me.mAgencyName
        End Get
        Set(ByVal Value As String)
            Me.mAgencyName = Value
        End Set
    End Property

    Public Property ServiceSiteName() As String
        Get
            Return Me.mServiceSiteName
        End Get
        Set(ByVal Value As String)
            Me.mServiceSiteName = Value
        End Set
    End Property

    Public Property DownloadSettingsID() As Integer
        Get
            Return Me.mDownloadSettingsID
        End Get
        Set(ByVal Value As Integer)
            Me.mDownloadSettingsID = Value
        End Set
    End Property

#End Region

#Region "Private Member Variables"
    Private mMimetoClinicId As String
    Private mAgencyName As String
    Private mServiceSiteName As String

    Private mDownloadSettingsID As Integer
#End Region

End Class
