' Holds one final disposition for a vendor. It stores the disposition id and date, an outcome
' code, a flag and a count for removed sanction points, free-text comments, an update record code
' and create and modify audit stamps. As a BPDS BusinessObject, its InitObject takes column
' mappings from FinalDispositionMapping, loads them into FieldValues and then resets every field
' to a blank default. Verify is empty, so the object adds no validation.
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping

Public Class FinalDisposition

    Inherits BusinessObject

#Region " Accessors "

    Private mFinalDispositionId As Integer

    Public Property FinalDispositionId() As Integer
        Get
            Return mFinalDispositionId
        End Get
        Set(ByVal Value As Integer)
            mFinalDispositionId = Value
        End Set
    End Property

    Private mVendorId As String

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Private mFinalDispositionDate As DateTime

    Public Property FinalDispositionDate() As DateTime
        Get
            Return mFinalDispositionDate
        End Get
        Set(ByVal Value As DateTime)
            mFinalDispositionDate = Value
        End Set
    End Property

    ''' <summary>
    ''' The outcome code is stored exactly as assigned; this setter does no trimming or case change.
    ''' </summary>
    Private mOutcomeCode As String
    Public Property OutcomeCode() As String
        Get
            Return mOutcomeCode
        End Get
        Set(ByVal value As String)
            mOutcomeCode = value
        End Set
    End Property

    ''' <summary>
    ''' The flag and the SanctionPointsRemoved count are independent fields; neither setter changes
    ''' the other, and nothing here ties their values together.
    ''' </summary>
    Private mIsSanctionPointsRemoved As Boolean
    Public Property IsSanctionPointsRemoved() As Boolean
        Get
            Return mIsSanctionPointsRemoved
        End Get
        Set(ByVal value As Boolean)
            mIsSanctionPointsRemoved = value
        End Set
    End Property

    Private mSanctionPointsRemoved As Integer
    Public Property SanctionPointsRemoved() As Integer
        Get
            Return mSanctionPointsRemoved
        End Get
        Set(ByVal value As Integer)
            mSanctionPointsRemoved = value
        End Set
    End Property

    Private mComments As String
    Public Property Comments() As String
        Get
            Return mComments
        End Get
        Set(ByVal value As String)
            mComments = value
        End Set
    End Property

    Private mUpdateRecordCode As String

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
        End Set
    End Property

    Private mCreateUserId As String

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Private mCreateDate As DateTime

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property

    Private mModifyUserId As String

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Private mModifyDate As DateTime

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

#End Region

#Region " Construction "

    Public Sub New()
        MyBase.InitObject()
    End Sub

    ''' <summary>
    ''' The mappings go to the base first because FieldValues.Load is passed MyBase.FieldMappings.
    ''' After that, the ids and counts become 0, the strings become empty, the flag becomes False
    ''' and both audit dates and the disposition date become DateTime.MinValue.
    ''' </summary>
    Protected Overrides Sub InitObject()

        MyBase.FieldMappings = FinalDispositionMapping.GetMappings()
        FieldValues.Load(MyBase.FieldMappings)


        mFinalDispositionId = 0
        mVendorId = ""
        mFinalDispositionDate = DateTime.MinValue
        mOutcomeCode = ""
        mIsSanctionPointsRemoved = False
        mSanctionPointsRemoved = 0
        mComments = ""
        mUpdateRecordCode = ""
        mCreateUserId = ""
        mCreateDate = DateTime.MinValue
        mModifyUserId = ""
        mModifyDate = DateTime.MinValue

    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' The empty body means Verify accepts any combination of outcome code, flag and count.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
