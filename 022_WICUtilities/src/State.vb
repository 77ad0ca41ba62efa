''' <summary>
''' Holds a state code and a state name as plain string properties. The constructor runs InitObject,
''' which only sets both to empty strings and, unlike sibling classes, assigns no field mappings or
''' FieldValues.
''' </summary>
Public Class State
  Inherits DRALENIA.BPDS.BusinessObject

#Region " Fields "

  Private mStateCode As String
  Private mState As String

#End Region

#Region " Properties "

  Property StateCode() As String
    Get
      Return mStateCode
    End Get
    Set(ByVal Value As String)
      mStateCode = Value
    End Set
  End Property

  Property State() As String
    Get
      Return mState
    End Get
    Set(ByVal Value As String)
      mState = Value
    End Set
  End Property

#End Region

#Region " Constructors/Destructors "

  Public Sub New()
    InitObject()
  End Sub

#End Region

  Protected Overrides Sub InitObject()
    mStateCode = ""
    mState = ""
  End Sub

  Public Overrides Sub Verify()
  End Sub

End Class
