' Groups one AssignedCaseLoad with a StatusAssignedCaseLoads collection. The constructor creates
' both, so each property returns an instance until a caller replaces it through its setter. The
' constructor does not call InitObject.
Imports DRALENIA.BPDS

Public Class AgencyCaseLoad
    Inherits BusinessObject

#Region "Private Variables"

    Private mAssignedCaseLoad As AssignedCaseLoad
    Private mStatusAssignedCaseLoads As StatusAssignedCaseLoads

#End Region

#Region "Construction"

    Public Sub New()
        mAssignedCaseLoad = New AssignedCaseLoad
        mStatusAssignedCaseLoads = New StatusAssignedCaseLoads
    End Sub

#End Region

#Region "Public Properties"

    Public Property AssignedCaseLoad() As AssignedCaseLoad
        Get
            Return mAssignedCaseLoad
        End Get
        Set(ByVal Value As AssignedCaseLoad)
            mAssignedCaseLoad = Value
        End Set
    End Property

    Public Property StatusAssignedCaseLoads() As StatusAssignedCaseLoads
        Get
            Return mStatusAssignedCaseLoads
        End Get
        Set(ByVal Value As StatusAssignedCaseLoads)
            mStatusAssignedCaseLoads = Value
        End Set
    End Property

#End Region

#Region "Public Methods"

    Protected Overrides Sub InitObject()

    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region
End Class
