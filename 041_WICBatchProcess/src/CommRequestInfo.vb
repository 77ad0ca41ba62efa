' Business object holding the settings for one communication request: process and system names,
' serial-line parameters, FTP server details, remote send and receive directories, local inbound
' and outbound folders, log file, mail flag, file masks and a destination URL. The five local
' folder setters normalise their paths to end with the platform directory separator so callers can
' append file names directly. The constructor runs InitObject, which attaches the field mappings
' from CommRequestInfoMapping to the base BusinessObject, loads FieldValues from them, and resets
' every field except the destination URL to an empty or zero default.
Option Strict On

Imports System.IO
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.BusinessObject

Public Class CommRequestInfo
    Inherits DRALENIA.BPDS.BusinessObject
    Private mProcessName As String
    Private mSystemName As String
    Private mCommtype As String
    Private mCommport As String
    Private mCommportspeed As Int32
    Private mCommidletime As Int32
    Private mTelephone As String
    Private mFTPServerName As String
    Private mFTPUserID As String
    Private mFTPPassword As String
    Private mReceiveFromDirectory As String
    Private mSendToDirectory As String
    ''' <summary>
    ''' These five folder fields gain a trailing separator only when set through their properties;
    ''' InitObject assigns "" directly, so an unset folder stays empty rather than becoming a bare
    ''' separator.
    ''' </summary>
    Private mOutBoundFolder As String
    Private mOutBoundErrorFolder As String
    Private mOutBoundPostFolder As String
    Private mInBoundFolder As String
    Private mInBoundPostFolder As String
    Private mLogFileName As String
    Private mSendMail As String
    Private mSendFileMask As String
    Private mReceiveFileMask As String
    ''' <summary>
    ''' Not touched by InitObject, so DestinationURL reads as Nothing until it is assigned.
    ''' </summary>
    Private mDestinationURL As String
    Public Property ProcessName() As String
        Get
            Return mProcessName
        End Get
        Set(ByVal Value As String)
            mProcessName = Value
        End Set
    End Property
    Public Property SystemName() As String
        Get
            Return mSystemName
        End Get
        Set(ByVal Value As String)
            mSystemName = Value
        End Set
    End Property
    Public Property Commtype() As String
        Get
            Return mCommtype
        End Get
        Set(ByVal Value As String)
            mCommtype = Value
        End Set
    End Property
    Public Property Commport() As String
        Get
            Return mCommport
        End Get
        Set(ByVal Value As String)
            mCommport = Value
        End Set
    End Property
    Public Property Commportspeed() As Int32
        Get
            Return mCommportspeed
        End Get
        Set(ByVal Value As Int32)
            mCommportspeed = Value
        End Set
    End Property
    Public Property Commidletime() As Int32
        Get
            Return mCommidletime
        End Get
        Set(ByVal Value As Int32)
            mCommidletime = Value
        End Set
    End Property
    Public Property Telephone() As String
        Get
            Return mTelephone
        End Get
        Set(ByVal Value As String)
            mTelephone = Value
        End Set
    End Property
    Public Property FTPServerName() As String
        Get
            Return mFTPServerName
        End Get
        Set(ByVal Value As String)
            mFTPServerName = Value
        End Set
    End Property
    Public Property FTPUserID() As String
        Get
            Return mFTPUserID
        End Get
        Set(ByVal Value As String)
            mFTPUserID = Value
        End Set
    End Property
    Public Property FTPPassword() As String
        Get
            Return mFTPPassword
        End Get
        Set(ByVal Value As String)
            mFTPPassword = Value
        End Set
    End Property
    Public Property ReceiveFromDirectory() As String
        Get
            Return mReceiveFromDirectory
        End Get
        Set(ByVal Value As String)
            mReceiveFromDirectory = Value
        End Set
    End Property
    Public Property SendToDirectory() As String
        Get
            Return mSendToDirectory
        End Get
        Set(ByVal Value As String)
            mSendToDirectory = Value
        End Set
    End Property
    Public Property OutBoundFolder() As String
        Get
            Return mOutBoundFolder
        End Get
        Set(ByVal Value As String)
            ' Appends the separator only when missing, so "Out" is stored as "Out\" on Windows
            ' while "Out\" is stored unchanged; a Nothing value throws on EndsWith.
            If (Value.EndsWith(Path.DirectorySeparatorChar)) Then
                mOutBoundFolder = Value
            Else
                mOutBoundFolder = Value & Path.DirectorySeparatorChar
            End If
        End Set
    End Property
    Public Property OutBoundErrorFolder() As String
        Get
            Return mOutBoundErrorFolder
        End Get
        Set(ByVal Value As String)
            ' Same trailing-separator rule as OutBoundFolder.
            If (Value.EndsWith(Path.DirectorySeparatorChar)) Then
                mOutBoundErrorFolder = Value
            Else
                mOutBoundErrorFolder = Value & Path.DirectorySeparatorChar
            End If
        End Set
    End Property
    Public Property OutBoundPostFolder() As String
        Get
            Return mOutBoundPostFolder
        End Get
        Set(ByVal Value As String)
            ' Same trailing-separator rule as OutBoundFolder.
            If (Value.EndsWith(Path.DirectorySeparatorChar)) Then
                mOutBoundPostFolder = Value
            Else
                mOutBoundPostFolder = Value & Path.DirectorySeparatorChar
            End If
        End Set
    End Property
    Public Property InBoundFolder() As String
        Get
            Return mInBoundFolder
        End Get
        Set(ByVal Value As String)
            ' Same trailing-separator rule as OutBoundFolder.
            If (Value.EndsWith(Path.DirectorySeparatorChar)) Then
                mInBoundFolder = Value
            Else
                mInBoundFolder = Value & Path.DirectorySeparatorChar
            End If
        End Set
    End Property
    Public Property InBoundPostFolder() As String
        Get
            Return mInBoundPostFolder
        End Get
        Set(ByVal Value As String)
            ' Same trailing-separator rule as OutBoundFolder.
            If (Value.EndsWith(Path.DirectorySeparatorChar)) Then
                mInBoundPostFolder = Value
            Else
                mInBoundPostFolder = Value & Path.DirectorySeparatorChar
            End If
        End Set
    End Property
    Public Property LogFileName() As String
        Get
            Return mLogFileName
        End Get
        Set(ByVal Value As String)
            mLogFileName = Value
        End Set
    End Property
    Public Property SendMail() As String
        Get
            Return mSendMail
        End Get
        Set(ByVal Value As String)
            mSendMail = Value
        End Set
    End Property
    Public Property SendFileMask() As String
        Get
            Return mSendFileMask
        End Get
        Set(ByVal Value As String)
            mSendFileMask = Value
        End Set
    End Property
    Public Property ReceiveFileMask() As String
        Get
            Return mReceiveFileMask
        End Get
        Set(ByVal Value As String)
            mReceiveFileMask = Value
        End Set
    End Property
    Public Property DestinationURL() As String
        Get
            Return mDestinationURL
        End Get
        Set(ByVal Value As String)
            mDestinationURL = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs InitObject so the mappings and defaults are in place before any property is read.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' The mappings must be assigned to the base object before FieldValues.Load is given them.
        MyBase.FieldMappings = WIC.BatchProcess.Mapping.CommRequestInfoMapping.GetMappings
        FieldValues.Load(MyBase.FieldMappings)

        ' Resets the string fields to "" and the numeric ones to 0 by direct assignment, bypassing
        ' the folder setters.
        mProcessName = ""
        mSystemName = ""
        mCommtype = ""
        mCommport = ""
        mCommportspeed = 0
        mCommidletime = 0
        mTelephone = ""
        mFTPServerName = ""
        mFTPUserID = ""
        mFTPPassword = ""
        mReceiveFromDirectory = ""
        mSendToDirectory = ""
        mOutBoundFolder = ""
        mOutBoundErrorFolder = ""
        mOutBoundPostFolder = ""
        mInBoundFolder = ""
        mInBoundPostFolder = ""
        mLogFileName = ""
        mSendMail = ""
        mSendFileMask = ""
        mReceiveFileMask = ""
    End Sub

    ''' <summary>
    ''' Performs no validation; any combination of settings passes.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

End Class
