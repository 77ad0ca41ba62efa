' Pairs a table name with its last modify date. The constructor runs InitObject, which loads
' mappings from ReferenceTableMapping into FieldValues and resets the name to empty and the date
' to DateTime.MinValue.
Imports DRALENIA.BPDS.Base
Public Class ReferenceTable
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Private Variables"

    Protected mTablename As String
    Private mModifyDate As DateTime

#End Region

#Region "Public Properties"

    Public Property Tablename() As String
        Get
            Return mTablename
        End Get
        Set(ByVal value As String)
            mTablename = value
        End Set
    End Property

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As DateTime)
            mModifyDate = value
        End Set
    End Property

#End Region

#Region "Constructors"

    Public Sub New()
        InitObject()
    End Sub

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' FieldMappings must be set before FieldValues.Load reads it.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = WIC.Utilities.Mapping.ReferenceTableMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mTablename = ""
        mModifyDate = Nothing
    End Sub

#End Region

#Region "Overrides"

    ''' <summary>
    ''' Empty override of the base Verify.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
