' Holds one row of an enrolled caseload listing as a business object. Each row carries two
' caseload integers, string status and priority code/description pairs, and twelve numbered
' counts, all behind get/set properties that store values unchanged. Construction runs the base
' constructor and then InitObject. InitObject binds this row's field mappings, loads the field
' value set from them, and resets the private fields to empty strings or zero. Rows are read back
' typed through the matching collection class.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Util

''' <summary>
''' Extends CaseloadAssignedBase, and sets that base's FieldMappings and FieldValues while
''' overriding its InitObject and Verify members.
''' </summary>
Public Class CaseloadAssignedCompEnrolledListItem

    Inherits CaseloadAssignedBase

#Region "Variables"

    Dim mServiceSiteId As String
    Dim mServiceSiteName As String
    Dim mAssignedCaseload As Int32
    Dim mAssignedCaseloadSts As Int32

    ''' <summary>
    ''' Status values are held as separate code and description strings; the class never derives one
    ''' from the other, so each must be set on its own.
    ''' </summary>
    Dim mWicStatus As String
    Dim mWicStatusDesc As String
    Dim mWicSubStatus As String
    Dim mWicSubStatusDesc As String

    Dim mPostpartstatus As String
    Dim mPostpartstatusdesc As String
    Dim mPrioritygroup As String
    Dim mPriorityGroupDesc As String

    Dim mPriority As Int32
    Dim mPriorityDesc As Int32

    Dim mParticipationcym As Decimal

    ''' <summary>
    ''' Twelve numbered counts, each mirrored one-for-one by a CLCountN property; values are kept
    ''' exactly as assigned, with no range or sign check.
    ''' </summary>
    Dim mCLCount1 As Int32
    Dim mCLCount2 As Int32
    Dim mCLCount3 As Int32
    Dim mCLCount4 As Int32
    Dim mCLCount5 As Int32
    Dim mCLCount6 As Int32
    Dim mCLCount7 As Int32
    Dim mCLCount8 As Int32
    Dim mCLCount9 As Int32
    Dim mCLCount10 As Int32
    Dim mCLCount11 As Int32
    Dim mCLCount12 As Int32

#End Region

#Region "Properties"

    ''' <summary>
    ''' Setters assign directly, so passing Nothing replaces the empty-string default that
    ''' InitObject put in place.
    ''' </summary>
    Public Property ServiceSiteName() As String
        Get
            Return mServiceSiteName
        End Get

        Set(ByVal Value As String)
            mServiceSiteName = Value
        End Set
    End Property

    ''' <summary>
    ''' Integer caseload figure; a new item reads 0 here until a caller assigns a value.
    ''' </summary>
    Public Property AssignedCaseload() As Int32
        Get
            Return mAssignedCaseload
        End Get
        Set(ByVal Value As Int32)
            mAssignedCaseload = Value
        End Set
    End Property

    Public Property AssignedCaseloadSts() As Int32
        Get
            Return mAssignedCaseloadSts
        End Get
        Set(ByVal Value As Int32)
            mAssignedCaseloadSts = Value
        End Set
    End Property


    Public Property Postpartstatus() As String
        Get
            Return mPostpartstatus
        End Get
        Set(ByVal Value As String)
            mPostpartstatus = Value
        End Set
    End Property

    Public Property Postpartstatusdesc() As String
        Get
            Return mPostpartstatusdesc
        End Get
        Set(ByVal Value As String)
            mPostpartstatusdesc = Value
        End Set
    End Property


    Public Property Prioritygroup() As String
        Get
            Return mPrioritygroup
        End Get
        Set(ByVal Value As String)
            mPrioritygroup = Value
        End Set
    End Property

    Public Property PriorityGroupDesc() As String
        Get
            Return mPriorityGroupDesc
        End Get
        Set(ByVal Value As String)
            mPriorityGroupDesc = Value
        End Set
    End Property


    ''' <summary>
    ''' Plain pass-through to mCLCount1; CLCount2 through CLCount12 repeat the same pattern, one
    ''' property per field.
    ''' </summary>
    Public Property CLCount1() As Int32
        Get
            Return mCLCount1
        End Get
        Set(ByVal Value As Int32)
            mCLCount1 = Value
        End Set
    End Property

    Public Property CLCount2() As Int32
        Get
            Return mCLCount2
        End Get
        Set(ByVal Value As Int32)
            mCLCount2 = Value
        End Set
    End Property

    Public Property CLCount3() As Int32
        Get
            Return mCLCount3
        End Get
        Set(ByVal Value As Int32)
            mCLCount3 = Value
        End Set
    End Property

    Public Property CLCount4() As Int32
        Get
            Return mCLCount4
        End Get
        Set(ByVal Value As Int32)
            mCLCount4 = Value
        End Set
    End Property

    Public Property CLCount5() As Int32
        Get
            Return mCLCount5
        End Get
        Set(ByVal Value As Int32)
            mCLCount5 = Value
        End Set
    End Property

    Public Property CLCount6() As Int32
        Get
            Return mCLCount6
        End Get
        Set(ByVal Value As Int32)
            mCLCount6 = Value
        End Set
    End Property

    Public Property CLCount7() As Int32
        Get
            Return mCLCount7
        End Get
        Set(ByVal Value As Int32)
            mCLCount7 = Value
        End Set
    End Property

    Public Property CLCount8() As Int32
        Get
            Return mCLCount8
        End Get
        Set(ByVal Value As Int32)
            mCLCount8 = Value
        End Set
    End Property

    Public Property CLCount9() As Int32
        Get
            Return mCLCount9
        End Get
        Set(ByVal Value As Int32)
            mCLCount9 = Value
        End Set
    End Property

    Public Property CLCount10() As Int32
        Get
            Return mCLCount10
        End Get
        Set(ByVal Value As Int32)
            mCLCount10 = Value
        End Set
    End Property

    Public Property CLCount11() As Int32
        Get
            Return mCLCount11
        End Get
        Set(ByVal Value As Int32)
            mCLCount11 = Value
        End Set
    End Property

    Public Property CLCount12() As Int32
        Get
            Return mCLCount12
        End Get
        Set(ByVal Value As Int32)
            mCLCount12 = Value
        End Set
    End Property

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Base construction runs first, then InitObject, so mappings and defaults are in place before
    ''' any caller reads a property.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' FieldMappings must be assigned before the next line, because FieldValues.Load is handed
        ' MyBase.FieldMappings; reversing the two lines would load from whatever mappings the base
        ' held beforehand.
        MyBase.FieldMappings = Mapping.CaseloadAssignedCompEnrolledListItemMapping.GetMappings
        MyBase.FieldValues.Load(MyBase.FieldMappings)

        ' Strings start as "" rather than Nothing, so a fresh item's ServiceSiteName or
        ' PriorityGroupDesc can be concatenated or compared without a null check; numeric fields
        ' read 0.
        mServiceSiteId = ""
        mServiceSiteName = ""
        mAssignedCaseload = 0
        mAssignedCaseloadSts = 0

        mWicStatus = ""
        mWicStatusDesc = ""
        mWicSubStatus = ""
        mWicSubStatusDesc = ""

        mPostpartstatus = ""
        mPostpartstatusdesc = ""
        mPrioritygroup = ""
        mPriorityGroupDesc = ""

        mPriority = 0
        mPriorityDesc = 0
        mCLCount12 = 0

        mParticipationcym = 0
    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Required override of the base Verify; its body is empty, so no checks run on this item's
    ''' values.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
