' Carries one certification step record: certification and mid-certification ids, a history id, a
' string step id, an acknowledgment value and create/modify audit stamps. CertSteps gives typed
' indexed access to a list of them. Nothing in this class initialises its fields, so they start at
' .NET defaults until a caller assigns them: Nothing for strings, 0 for integers and Date.MinValue
' for dates.
Imports DRALENIA.BPDS

Public Class CertStep
    Inherits BusinessObject

#Region "Fields"
    Private mCertHistoryId As Integer
    Private mCertificationId As Integer
    ''' <summary>
    ''' The two certification ids are independent integers and neither setter checks the other, so a
    ''' record may carry either, both or neither (0).
    ''' </summary>
    Private mMidCertificationId As Integer
    ''' <summary>
    ''' The step id is a String, so comparisons against it are text comparisons, not numeric ones.
    ''' </summary>
    Private mCertStepId As String
    ''' <summary>
    ''' Kept as text rather than Boolean; the setter accepts any string, including Nothing.
    ''' </summary>
    Private mStepAcknowledged As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
#End Region

#Region " Methods -- Public "
    ''' <summary>
    ''' Empty override: no rule is enforced on any field, so callers must check values themselves.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

#Region "Properties"

    Public Property CertHistoryId() As Integer
        Get
            Return mCertHistoryId
        End Get
        Set(ByVal Value As Integer)
            mCertHistoryId = Value
        End Set
    End Property
    Public Property MidCertificationId() As Integer
        Get
            Return mMidCertificationId
        End Get
        Set(ByVal Value As Integer)
            mMidCertificationId = Value
        End Set
    End Property
    Public Property CertificationId() As Integer
        Get
            Return mCertificationId
        End Get
        Set(ByVal Value As Integer)
            mCertificationId = Value
        End Set
    End Property

    Public Property CertStepId() As String
        Get
            Return mCertStepId
        End Get
        Set(ByVal Value As String)
            mCertStepId = Value
        End Set
    End Property
    Public Property StepAcknowledged() As String
        Get
            Return mStepAcknowledged
        End Get
        Set(ByVal Value As String)
            mStepAcknowledged = Value
        End Set
    End Property
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property
#End Region

End Class

Public Class CertSteps
    Inherits BusinessObjectCollection

    Default Public Overloads Property Item(ByVal index As Integer) As CertStep
        Get
            ' CType throws InvalidCastException if the item at that index is not a CertStep; the
            ' setter passes its value to the base collection without a type check.
            Return CType(MyBase.Item(index), CertStep)
        End Get
        Set(ByVal Value As CertStep)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
