' Holds one alert message tied to a household or participant, with its active date, protection and
' farmer-market flags and audit fields, as a BusinessObject whose field mappings come from
' AlertMapping. InitObject loads those mappings and resets every field to an empty or default
' value. The properties read and write the fields directly. Verify fills BrokenRules with
' save-level failures for missing text or a past active date. Two read-only properties give
' shortened views of the message for display.
Imports System.Data, System.Data.SqlClient
Imports System.Text
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Base

<Serializable()> _
Public Class Alert
    Inherits BusinessObject

#Region " Local Variables and Properties "

    Private mAlertId As Integer
    Private mHouseholdId As String
    Private mStateWicId As String
    Private mIsProtected As Boolean
    Private mMessageText As String
    Private mActiveDate As Date
    Private mIsHousehold As Boolean
    Private mIsFarmerMarket As Boolean
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

    Public Property AlertId() As Integer
        Get
            Return mAlertId
        End Get
        Set(ByVal Value As Integer)
            mAlertId = Value
        End Set
    End Property

    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal Value As String)
            mHouseholdId = Value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property IsProtected() As Boolean
        Get
            Return mIsProtected
        End Get
        Set(ByVal Value As Boolean)
            mIsProtected = Value
        End Set
    End Property

    Public Property MessageText() As String
        Get
            Return mMessageText
        End Get
        Set(ByVal Value As String)
            mMessageText = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns at most the first 250 characters of the message: a 300-character message comes back
    ''' cut to 250, and a 40-character one comes back unchanged.
    ''' </summary>
    Public ReadOnly Property MessageText250() As String
        Get
            If mMessageText.Length > 250 Then
                Return mMessageText.Substring(0, 250)
            Else
                Return mMessageText
            End If
        End Get
    End Property

    Public Property ActiveDate() As Date
        Get
            ' Taking only the date part drops the time of day. For example, a
            ' stored 3:45 PM value comes back as midnight of the same date.
            Return mActiveDate.Date
        End Get
        Set(ByVal Value As Date)
            ' The stored value is already date-only, so equality and day comparisons elsewhere
            ' never see a time of day.
            mActiveDate = Value.Date
        End Set
    End Property

    Public Property IsHousehold() As Boolean
        Get
            Return mIsHousehold
        End Get
        Set(ByVal Value As Boolean)
            mIsHousehold = Value
        End Set
    End Property

    Public Property IsFarmerMarket() As Boolean
        Get
            Return mIsFarmerMarket
        End Get
        Set(ByVal Value As Boolean)
            mIsFarmerMarket = Value
        End Set
    End Property

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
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

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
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

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads through the MessageText property and keeps at most 35 characters, so a 50-character
    ''' message is shown as its first 35.
    ''' </summary>
    Public ReadOnly Property AbbreviatedText() As String
        Get
            If MessageText.Length > 35 Then
                Return MessageText.Substring(0, 35)
            Else
                Return MessageText
            End If
        End Get
    End Property

#End Region

#Region " Construction "

    Public Sub New()

    End Sub

    Protected Overrides Sub InitObject()
        ' The mappings are assigned before FieldValues loads them, so the base class holds this
        ' object's field list.
        FieldMappings = Mapping.AlertMapping.GetMappings()
        Me.FieldValues.Load(FieldMappings)
        ' Assigning Nothing gives 0 for the Integer, False for the Booleans and Date.MinValue for
        ' the dates. The strings start empty rather than Nothing, which the Length calls in
        ' MessageText250 and AbbreviatedText rely on for a new object.
        Me.mAlertId = Nothing
        Me.mHouseholdId = ""
        Me.mStateWicId = ""
        Me.mCreateDate = Nothing
        Me.mIsProtected = Nothing
        Me.mMessageText = ""
        Me.mActiveDate = Nothing
        Me.mIsHousehold = Nothing
        Me.mIsFarmerMarket = Nothing
        Me.mUpdateRecordCode = ""
        Me.mCreateUserId = ""
        Me.mModifyUserId = ""
        Me.mModifyDate = Nothing
    End Sub

#End Region

#Region " Public Methods "

    Public Overrides Sub Verify()
        ' Clearing first means each call reports only the rules broken by the current values.
        BrokenRules.Clear()
        Dim resourceMgr As New Common.ResourceManager
        Try
            ' Message 10032 is a template: its "{Control Label}" placeholder is replaced with the
            ' field label before the rule is added.
            If Me.MessageText = "" Then BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Save, _
                resourceMgr.GetString(10032).Replace("{Control Label}", "Alert Text"), "", "AlertText")
            ' The day difference is negative only when ActiveDate is before today. If today is the
            ' 10th, an ActiveDate of the 9th gives -1 and is rejected, while today itself gives 0
            ' and passes.
            If DateDiff(DateInterval.Day, Date.Today, ActiveDate) < 0 Then _
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Save, resourceMgr.GetString(10034), "", "ActiveDate")

        Catch ex As Exception
            ' Any exception raised during the checks is recorded as a save-level rule with no
            ' field name, carrying the exception message, instead of propagating to the caller.
            BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Save, ex.Message, "", "")
        Finally
            resourceMgr = Nothing
        End Try
    End Sub

#End Region

End Class
