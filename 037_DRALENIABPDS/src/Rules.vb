''' <summary>
''' Collects Rule objects in an ArrayList, adding a typed indexer and Add overloads that build a
''' Rule from its parts or from an exception, or merge in another list.
''' </summary>
<Serializable()> _
Public Class Rules
    Inherits ArrayList

    ''' <summary>
    ''' Shadows the base indexer. Reading casts to Rule, so an element that is not a Rule, added
    ''' through the untyped ArrayList members, throws when read.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As Rule
        Get
            Return CType(MyBase.Item(index), Rule)
        End Get
        Set(ByVal Value As Rule)
            MyBase.Item(index) = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub Add(ByVal r As Rule)
        MyBase.Add(r)
    End Sub

    ''' <summary>
    ''' A broken rule from its parts; callers that leave the level out add an error.
    ''' </summary>
    Public Sub Add(Optional ByVal level As Rule.LevelTypeEnum = Rule.LevelTypeEnum.ltError, Optional ByVal message As String = "", Optional ByVal errorCode As String = "", Optional ByVal propertyName As String = "")
        ' The property name becomes the new Rule's Tag; Add() with no arguments adds an error with
        ' an empty message.
        Add(New Rule(level, message, errorCode, propertyName))
    End Sub

    Public Sub Add(ByVal ex As Exception)
        ' Only the message is kept: the level is always ltError, and the code and tag are empty.
        Add(New Rule(Rule.LevelTypeEnum.ltError, ex.Message))
    End Sub

    Public Sub Add(ByVal rules As Rules)
        ' Appends the other list's rules in order; the Rule objects are shared, not copied.
        MyBase.AddRange(rules)
    End Sub

End Class
