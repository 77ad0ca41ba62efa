' Holds one string key and one string value as a business object, and provides a collection whose
' indexer returns its elements cast to that pair type.
Imports System.Xml.Serialization

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Common

  ''' 
  ''' <Summary>
  ''' Get\Set a name-value pair for classes that support simple name-value properties. Not to be used with collections.
  ''' </Summary>
  ''' 
  Public Class KeyValuePair
    Inherits BusinessObject

#Region " Data "

    Private _Key As String

    Private _Value As String

#End Region


#Region " Properties "

    Public Property [Key]() As String
      Get
        Return _Key
      End Get
      Set(ByVal Value As String)
        _Key = Value
      End Set
    End Property

    Public Property Value() As String
      Get
        Return _Value
      End Get
      Set(ByVal Value As String)
        _Value = Value
      End Set
    End Property

#End Region

#Region " Constructors "

    Public Sub New()
      InitObject()
    End Sub

    ''' <summary>
    ''' The value is stored through ToString, so passing 42 stores "42"; passing Nothing throws a
    ''' NullReferenceException.
    ''' </summary>
    Public Sub New(ByVal [key] As String, ByVal value As Object)
      ' Runs InitObject first, so both fields hold empty strings before the arguments overwrite
      ' them.
      Me.New()
      Me.Key = [key]
      Me.Value = value.ToString
    End Sub

#End Region


#Region " Implementation "

    ''' <summary>
    ''' The body is empty, so any key and value, including empty strings, pass verification.
    ''' </summary>
    Public Overloads Overrides Sub Verify()

    End Sub

    ''' <summary>
    ''' Ensures a pair made with the parameterless constructor returns "" rather than Nothing from
    ''' both properties.
    ''' </summary>
    Private Sub InitObject()
      Me._Key = ""
      Me._Value = ""
    End Sub

#End Region

  End Class

  Public Class KeyValuePairCollection
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Shadows the base indexer and casts with DirectCast, so reading an element that is not a
    ''' KeyValuePair raises InvalidCastException.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As KeyValuePair
      Get
        Return DirectCast(MyBase.Item(index), KeyValuePair)
      End Get
      Set(ByVal value As KeyValuePair)
        MyBase.Item(index) = value
      End Set
    End Property

  End Class

End Namespace
