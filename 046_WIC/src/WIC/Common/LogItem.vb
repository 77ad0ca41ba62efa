' A serializable business object carrying the text of one log entry, given as a string, taken from
' a StringBuilder, or set later through EventText.
Imports System.Xml.Serialization
Imports DRALENIA.BPDS

Namespace WIC.Common

  <Serializable()> _
  Public Class LogItem
    Inherits BusinessObject


    Public Sub New(ByVal text As String)
      With Me
        .mEventText = text
      End With
    End Sub

    ''' <summary>
    ''' Copies the builder's content once at construction, so later changes to the builder do not
    ''' alter the entry. A Nothing builder throws.
    ''' </summary>
    Public Sub New(ByVal SB As System.Text.StringBuilder)
      mEventText = SB.ToString
    End Sub

    ''' <summary>
    ''' Leaves mEventText as Nothing until EventText is assigned.
    ''' </summary>
    Public Sub New()

    End Sub

    Private mEventText As String
    Public Property EventText() As String
      Get
        Return mEventText
      End Get
      Set(ByVal Value As String)
        mEventText = Value
      End Set
    End Property

    Public Overloads Overrides Sub Verify()
    End Sub

  End Class

End Namespace
