' Defines a financial account business object with a code, a name and create/modify audit stamps.
' The constructor runs InitObject, which binds the field mappings, loads the field-value store
' from them and resets the private fields to defaults. Verify then checks the code and records
' problems in the inherited BrokenRules list instead of throwing.
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Rule
Imports WIC.Common
Imports WIC.FinancialManagement.Mapping

Public Class FinancialAccount
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Member Variables "
    Private mFinancialAccountCode As Integer
    Private mFinancialAccountName As String
    Private mCreateUser As String
    Private mCreateDate As Date
    Private mModifyUser As String
    Private mModifyDate As Date

#End Region

#Region " Public Properties "
    Public Property FinancialAccountCode() As Integer
        Get
            Return mFinancialAccountCode
        End Get
        Set(ByVal Value As Integer)
            mFinancialAccountCode = Value
        End Set
    End Property
    Public Property FinancialAccountName() As String
        Get
            Return mFinancialAccountName
        End Get
        Set(ByVal Value As String)
            mFinancialAccountName = Value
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

#Region " Public Methods "
    Public Sub New()
        InitObject()
    End Sub
    Protected Overrides Sub InitObject()
        ' FieldMappings is set before FieldValues.Load because Load is passed that mapping set.
        ' The code is reset to 0, so a new object fails Verify until a positive code is assigned.
        FieldMappings = FinancialAccountMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mFinancialAccountCode = 0
        mFinancialAccountName = ""
        mCreateUser = ""
        mCreateDate = Date.MinValue
        mModifyUser = ""
        mModifyDate = Date.MinValue
    End Sub
    Public Overrides Sub Verify()
        ' Clearing first makes Verify report only the current state; without it, rules from
        ' earlier calls would pile up.
        BrokenRules.Clear()

        Dim mResourceManager As New ResourceManager

        Try

            ' Zero and negative codes are rejected: 0 or -3 adds an error aimed at
            ' FinancialAccountCode, while 1 passes. The looked-up message has its {Control Label}
            ' placeholder replaced with the field's display name.
            If Me.FinancialAccountCode <= 0 Then
                BrokenRules.Add(LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", "Financial Account Code"), "", "FinancialAccountCode")
            End If
        Catch exp As Exception
            ' Any exception raised while checking becomes one error rule with no property name, so
            ' Verify itself does not throw.
            BrokenRules.Add(LevelTypeEnum.Error, exp.Message, "", "")
        Finally
            mResourceManager = Nothing
        End Try
    End Sub
#End Region

End Class
