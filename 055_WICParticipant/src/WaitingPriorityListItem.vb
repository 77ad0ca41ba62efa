' Holds one row of waiting-list counts for an agency and clinic at a given priority, with one
' integer total for each WIC status letter B, P, I, C and N. InitObject takes its mappings from
' Mapping.WaitingPriorityListItemMapping, loads field values, then blanks the text fields and
' zeroes every total. Nothing here computes the totals; they are only stored.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Public Class WaitingPriorityListItem
    Inherits BusinessObject

    Private mAgencyId As String
    Private mAgencyName As String
    Private mClinicId As String
    Private mClinicName As String
    ''' <summary>
    ''' Kept as a string, unlike the integer priority of the eligibility classes.
    ''' </summary>
    Private mPriority As String

    ' Counts of waiting list records with wicStatus as defined in Caption table 
    Private mTotalB As Integer
    ''' <summary>
    ''' Each total is a plain count set from outside; no property adds them up or checks them
    ''' against one another.
    ''' </summary>
    Private mTotalP As Integer
    Private mTotalI As Integer
    Private mTotalC As Integer
    Private mTotalN As Integer

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property
    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal Value As String)
            mAgencyName = Value
        End Set
    End Property
    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal Value As String)
            mClinicId = Value
        End Set
    End Property
    Public Property ClinicName() As String
        Get
            Return mClinicName
        End Get
        Set(ByVal Value As String)
            mClinicName = Value
        End Set
    End Property
    Public Property Priority() As String
        Get
            Return mPriority
        End Get

        Set(ByVal Value As String)
            mPriority = Value
        End Set
    End Property
    Public Property TotalB() As Integer
        Get
            Return mTotalB
        End Get
        Set(ByVal Value As Integer)
            mTotalB = Value
        End Set
    End Property
    Public Property TotalP() As Integer
        Get
            Return mTotalP
        End Get
        Set(ByVal Value As Integer)
            mTotalP = Value
        End Set
    End Property
    Public Property TotalI() As Integer
        Get
            Return mTotalI
        End Get
        Set(ByVal Value As Integer)
            mTotalI = Value
        End Set
    End Property
    Public Property TotalC() As Integer
        Get
            Return mTotalC
        End Get
        Set(ByVal Value As Integer)
            mTotalC = Value
        End Set
    End Property
    Public Property TotalN() As Integer
        Get
            Return mTotalN
        End Get
        Set(ByVal Value As Integer)
            mTotalN = Value
        End Set
    End Property

    Public Sub New()
    End Sub

    Protected Overrides Sub InitObject()
        MyBase.FieldMappings = Mapping.WaitingPriorityListItemMapping.GetMappings
        FieldValues.Load(Me.FieldMappings)
        mAgencyId = ""
        mAgencyName = ""
        mClinicId = ""
        mClinicName = ""
        mPriority = ""
        ' Resetting every total to zero means an item whose counts were never set reports zero for
        ' each status.
        mTotalB = 0
        mTotalP = 0
        mTotalI = 0
        mTotalC = 0
        mTotalN = 0
    End Sub

    Public Overrides Sub Verify()

    End Sub

End Class
