' Holds one breastfeeding stop-reason code for one infant of a postpartum record, with create and
' modify audit fields, on the BPDS BusinessObject base. InitObject loads the
' PostpartumInfantBfStopReasonMapping field mappings into FieldValues and resets the fields to
' zero, empty strings and DateTime.MinValue. Verify checks nothing.
Imports dralenia.BPDS


Public Class PostpartumInfantBfStopReason
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' PostpartumId together with mInfantNumber ties this reason code to one infant of one
    ''' postpartum record.
    ''' </summary>
    Private mPostpartumId As Integer
    Private mInfantNumber As Integer
    Private mStoppedBreastfeedingReasonCode As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

    Public Property PostpartumId() As Integer
        Get
            Return mPostpartumId
        End Get
        Set(ByVal value As Integer)
            mPostpartumId = value
        End Set
    End Property

    Public Property InfantNumber() As Integer
        Get
            Return mInfantNumber
        End Get
        Set(ByVal value As Integer)
            mInfantNumber = value
        End Set
    End Property

    Public Property StoppedBreastfeedingReasonCode() As String
        Get
            Return mStoppedBreastfeedingReasonCode
        End Get
        Set(ByVal value As String)
            mStoppedBreastfeedingReasonCode = value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As Date)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As Date)
            mModifyDate = value
        End Set
    End Property

    Public Sub New()
        ' Only the base constructor runs; unlike Postpartum's constructor, this one doesn't call
        ' InitObject itself.
        MyBase.New()

    End Sub

    Protected Overrides Sub InitObject()

        ' The mappings must be assigned before FieldValues.Load, which reads them.
        MyBase.FieldMappings = WIC.Participant.Mapping.PostpartumInfantBfStopReasonMapping.GetMappings()
        MyBase.FieldValues.Load(MyBase.FieldMappings)
        mPostpartumId = 0
        mInfantNumber = 0
        mStoppedBreastfeedingReasonCode = ""
        mCreateUserId = ""
        ' DateTime.MinValue marks an unset audit date, the same value as Date.MinValue.
        mCreateDate = System.DateTime.MinValue
        mModifyUserId = ""
        mModifyDate = System.DateTime.MinValue
    End Sub

    Public Overrides Sub Verify()


    End Sub

End Class
