' Represents one fiscal year record as a framework business object carrying a send flag, a sent
' date and audit stamps. The constructor runs InitObject, which attaches the field mappings, loads
' FieldValues from them, then resets the fields to empty strings, False and the default Date.
' Verify rebuilds BrokenRules from scratch on each call, so its result describes only the object's
' state at that moment.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Data
Imports DRALENIA.BPDS.Base
Imports WIC.Common
Imports WIC.FinancialManagement.Mapping
Public Class FiscalYear
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Variable Declaration"

    Private mFiscalYearId As String
    Private mIsReadyToSend As Boolean
    Private mSentDate As Date
    Private mCreateUser As String
    Private mCreateDate As Date
    Private mModifyUser As String
    Private mModifyDate As Date

#End Region

#Region "Properties"

    Public Property FiscalYearId() As String
        Get
            Return mFiscalYearId
        End Get
        Set(ByVal Value As String)
            mFiscalYearId = Value
        End Set
    End Property

    Public Property IsReadyToSend() As Boolean
        Get
            Return mIsReadyToSend
        End Get
        Set(ByVal Value As Boolean)
            mIsReadyToSend = Value
        End Set
    End Property

    Public Property SentDate() As Date
        Get
            Return mSentDate
        End Get
        Set(ByVal Value As Date)
            mSentDate = Value
        End Set
    End Property

    Public Property CreateUser() As String
        Get
            Return mCreateUser
        End Get
        Set(ByVal Value As String)
            mCreateUser = Value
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

    Public Property ModifyUser() As String
        Get
            Return mModifyUser
        End Get
        Set(ByVal Value As String)
            mModifyUser = Value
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

#Region "Methods"

    Public Sub New()
        MyBase.New()
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' The mappings are assigned first because the next line loads FieldValues from
        ' Me.FieldMappings.
        Me.FieldMappings = FiscalYearMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)

        mFiscalYearId = String.Empty
        mIsReadyToSend = False
        ' Assigning Nothing to a Date gives its default value, so an unset SentDate, CreateDate or
        ' ModifyDate cannot be told apart from that minimum date.
        mSentDate = Nothing
        mCreateUser = String.Empty
        mCreateDate = Nothing
        mModifyUser = String.Empty
        mModifyDate = Nothing

    End Sub

    Public Overrides Sub Verify()
        ' Clearing first means the list reflects only this pass, and a later Verify after the id
        ' is set leaves no stale error behind.
        BrokenRules.Clear()
        Dim resMgr As ResourceManager = New ResourceManager()

        Try
            'FiscalYearId - Usually this is set interanlly, only validate that is not empty
            If Me.FiscalYearId.Equals(String.Empty) Then BrokenRules.Add(Rule.LevelTypeEnum.Error, resMgr.GetString(10032).Replace("{Control Label}", "Fiscal Year Id"), String.Empty, "FiscalYearId")
        Catch ex As Exception
            ' If FiscalYearId is Nothing, the Equals call throws, and the exception message lands
            ' here as an error rule with no property name instead of the resource text.
            BrokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, String.Empty, String.Empty)
        Finally
            resMgr = Nothing
        End Try

    End Sub

#End Region

End Class
