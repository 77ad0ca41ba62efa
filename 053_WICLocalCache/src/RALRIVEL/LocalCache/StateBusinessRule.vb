' Holds one business rule as a category, value and description, plus a typed collection of such
' rules. Each rule loads its field mappings from StateBusinessRuleMapping when constructed and
' sets its three fields to empty strings. The enum constructor then stores the category as the
' enum member's name text.
Imports WIC.LocalCache
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DBUtility
Imports RALRIVEL.LocalCache.Mapping
Imports DRALENIA.BPDS.BusinessRuleValidation

Namespace Global.WIC.LocalCache
Public Class StateBusinessRule
    Inherits BusinessObject

#Region " Private Data "
    Private mCategoryId As String
    Private mValue As String
    Private mDescription As String
#End Region

#Region " Public Properties "
    Public Property CategoryId As String
        Get
            Return mCategoryId
        End Get
        Set(value As String)
            mCategoryId = value
        End Set
    End Property

    Public Property Value As String
        Get
            Return mValue
        End Get
        Set(value As String)
            mValue = value
        End Set
    End Property

    Public Property Description As String
        Get
            Return mDescription
        End Get
        Set(value As String)
            mDescription = value
        End Set
    End Property

#End Region

#Region " Public Methods "
    Public Sub New()
        InitObject()
    End Sub

    Public Sub New(ByVal categoryId As BusinessRules.BusinessRulesTypeEnum, ByVal description As String, ByVal ruleValue As String)
        InitObject()
        Me.CategoryId = categoryId.ToString
        Me.Value = ruleValue
        Me.Description = description
    End Sub
#End Region

#Region " Protected and Private Methods "
    ''' <summary>
    ''' Both constructors call this first, so the mappings are loaded before any property is set,
    ''' and the later assignments replace these empty defaults.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = StateBusinessRuleMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mCategoryId = ""
        mValue = ""
        mDescription = ""
    End Sub

    Public Overrides Sub Verify()
    End Sub
#End Region

End Class

Public Class StateBusinessRules
    Inherits BusinessObjectCollection

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Shadows the base indexer so callers get a StateBusinessRule; DirectCast throws
    ''' InvalidCastException if the stored item is another type.
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As StateBusinessRule
        Get
            Return DirectCast(MyBase.Item(index), StateBusinessRule)
        End Get
    End Property

End Class
End Namespace
