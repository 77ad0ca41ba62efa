' Bundles a woman and her infants with the id that links them, the unit that NonWicMananger loads
' and saves together.
Option Explicit On
Option Strict On


Public Class NonWicWomanInfantInfo
    Private mNonWicWomanId As Integer
    Private mWoman As NonWicWoman
    Private mInfants As NonWicInfants

    Public Property NonWicWomanId() As Integer
        Get
            Return mNonWicWomanId
        End Get
        Set(ByVal value As Integer)
            mNonWicWomanId = value
        End Set
    End Property

    Public Property Woman() As NonWicWoman
        Get
            Return mWoman
        End Get
        Set(ByVal Value As NonWicWoman)
            mWoman = Value
        End Set
    End Property

    Public Property Infants() As NonWicInfants
        Get
            Return mInfants
        End Get
        Set(ByVal Value As NonWicInfants)
            mInfants = Value
        End Set
    End Property

    Public Sub Compact()
        ' Drops an existing, unchanged woman so that SaveNonWicWomanInfantInfo skips her, then
        ' compacts the infants. Both members must already be set, as InstantiateMembers does,
        ' before this is called.
        If Not mWoman.IsNew AndAlso Not mWoman.PropertyValuesHaveChanged() Then mWoman = Nothing
        mInfants.Compact()
    End Sub

    Public Sub InstantiateMembers()
        mNonWicWomanId = 0
        mWoman = New NonWicWoman
        mInfants = New NonWicInfants
    End Sub

End Class
