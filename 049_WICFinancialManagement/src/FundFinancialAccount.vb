' Business object that links a fund id to a financial account code, plus a typed collection of
' such links. The constructor runs InitObject, which loads the field mappings into FieldValues and
' then sets both ids to 0. Verify then reports every id that is still zero or negative as an error
' rule, so a freshly built object fails both checks until both ids are set.
#Region "New fund FundFinancial Entity"

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Rule
Imports System.Text
Imports WIC.Common

Public Class FundFinancialAccount
    Inherits BusinessObject

#Region "Private Data Member"

    Private mFundId As Integer
    Private mFinancialAccountCode As Integer

#End Region

#Region "Public Property"

    Public Property FundId() As Integer
        Get
            Return mFundId
        End Get
        Set(ByVal Value As Integer)
            mFundId = Value
        End Set
    End Property

    Public Property FinancialAccountCode() As Integer
        Get
            Return mFinancialAccountCode
        End Get
        Set(ByVal Value As Integer)
            mFinancialAccountCode = Value
        End Set
    End Property

#End Region

#Region "Consturctor"

    Public Sub New()

        MyBase.New()
        Me.InitObject()

    End Sub

#End Region

#Region "BusinessObject Overrides Methods"

    ''' <summary>
    ''' Mappings are loaded into FieldValues before the private fields are reset, so both ids start
    ''' at 0 whatever the mappings hold.
    ''' </summary>
    Protected Overrides Sub InitObject()

        Me.FieldMappings = WIC.FinancialManagement.Mapping.FundFinancialAccountMapping.GetMappings()
        FieldValues.Load(Me.FieldMappings)

        mFundId = 0

        mFinancialAccountCode = 0

    End Sub

#End Region

#Region "Overrides Method"

    ''' <summary>
    ''' BrokenRules is cleared first so that repeated calls do not pile up old rules. Each check
    ''' uses resource message 10032 with its "{Control Label}" placeholder replaced by a readable
    ''' label, and it passes the property name as the last argument so the rule is tied to that
    ''' field.
    ''' </summary>
    Public Overrides Sub Verify()

        BrokenRules.Clear()

        Dim resourceMessageText As New ResourceManager

        Try

            If FundId <= 0 Then
                BrokenRules.Add(LevelTypeEnum.Err, resourceMessageText.GetString(10032D).Replace("{Control Label}", "Fund Code"), "", "FundId")
            End If

            If FinancialAccountCode <= 0 Then
                BrokenRules.Add(LevelTypeEnum.Err, resourceMessageText.GetString(10032D).Replace("{Control Label}", "Financial Account Code"), "", "FinancialAccountCode")
            End If

        Catch ex As Exception
            BrokenRules.Add(LevelTypeEnum.Err, ex.Message, "", "")
        Finally
            resourceMessageText = Nothing
        End Try

    End Sub

#End Region

End Class

''' <summary>
''' The indexer casts whatever the base collection holds at that index; an item that is not a
''' FundFinancialAccount makes the cast throw InvalidCastException.
''' </summary>
Public Class FundFinancialAccounts
    Inherits BusinessObjectCollection

    Default Public ReadOnly Property Item(ByVal index As Integer) As FundFinancialAccount
        Get
            Return CType(MyBase.Item(index), FundFinancialAccount)
        End Get

    End Property
End Class

#End Region
