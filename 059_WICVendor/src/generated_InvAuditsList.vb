' Carries one row of a vendor audit listing: vendor identity fields, two audit ids each paired
' with an audit date, and a completion date, plus InvAuditsLists for typed indexed access. The
' constructor runs InitObject to load field mappings and set defaults. Every property stores and
' returns its field unchanged.
Option Strict On
Option Explicit On
Imports DRALENIA.BPDS.CoreUtility
Imports Microsoft.VisualBasic

''' <summary>
''' Serializable lets runtime serializers include these fields, which are all strings, integers or a
''' date.
''' </summary>
<Serializable()> _
Public Class InvAuditsList
    Inherits DRALENIA.BPDS.BusinessObject

    Private mVENDORID As String
    Private mSTAMPNUMBER As String
    Private mTRADENAME As String
    Private mInvAudit1ID As Integer
    Private mAuditDate1 As String
    Private mInvAudit2ID As Integer
    Private mAuditDate2 As String
    Private mCompletedDate As Date

    Public Property VENDORID() As String
        Get
            Return Me.mVENDORID
        End Get
        Set(ByVal Value As String)
            Me.mVENDORID = Value
        End Set
    End Property

    Public Property STAMPNUMBER() As String
        Get
            Return Me.mSTAMPNUMBER
        End Get
        Set(ByVal Value As String)
            Me.mSTAMPNUMBER = Value
        End Set
    End Property

    Public Property TRADENAME() As String
        Get
            Return Me.mTRADENAME
        End Get
        Set(ByVal Value As String)
            Me.mTRADENAME = Value
        End Set
    End Property

    Public Property InvAudit1ID() As Integer
        Get
            Return Me.mInvAudit1ID
        End Get
        Set(ByVal Value As Integer)
            Me.mInvAudit1ID = Value
        End Set
    End Property

    ''' <summary>
    ''' The audit dates are held as strings, not Date, so whatever text the source gives is kept as
    ''' it is and no date parsing or range checks happen here. CompletedDate alone is typed as Date.
    ''' </summary>
    Public Property AuditDate1() As String
        Get
            Return Me.mAuditDate1
        End Get
        Set(ByVal Value As String)
            Me.mAuditDate1 = Value
        End Set
    End Property

    Public Property InvAudit2ID() As Integer
        Get
            Return Me.mInvAudit2ID
        End Get
        Set(ByVal Value As Integer)
            Me.mInvAudit2ID = Value
        End Set
    End Property

    Public Property AuditDate2() As String
        Get
            Return Me.mAuditDate2
        End Get
        Set(ByVal Value As String)
            Me.mAuditDate2 = Value
        End Set
    End Property

    Public Property CompletedDate() As Date
        Get
            Return Me.mCompletedDate
        End Get
        Set(ByVal Value As Date)
            Me.mCompletedDate = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        Me.InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' FieldMappings is set before FieldValues.Load, which receives it. Ids start at 0, strings
        ' at empty and CompletedDate at Nothing, which is Date.MinValue.
        Me.FieldMappings = Mapping.InvAuditsListMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)
        Me.mVENDORID = ""
        Me.mSTAMPNUMBER = ""
        Me.mTRADENAME = ""
        Me.mInvAudit1ID = 0
        Me.mAuditDate1 = ""
        Me.mInvAudit2ID = 0
        Me.mAuditDate2 = ""
        Me.mCompletedDate = Nothing
    End Sub

    Public Overrides Sub Verify()
    End Sub

End Class

Public Class InvAuditsLists
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' CType on each stored element raises InvalidCastException for an element that is not an
    ''' InvAuditsList. The setter stores the value as given.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As InvAuditsList
        Get
            Return CType(MyBase.Item(index), InvAuditsList)
        End Get
        Set(ByVal Value As InvAuditsList)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
