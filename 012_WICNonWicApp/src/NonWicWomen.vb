' Typed collection of NonWicWoman objects whose indexer casts each base item to NonWicWoman.
Option Strict On
Option Explicit On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

#Region "NonWicWoman"

Public Class NonWicWomen
    Inherits BusinessObjectCollection

    Default Public Overloads ReadOnly Property Item(ByVal Index As Integer) As NonWicWoman
        Get
            Return CType(MyBase.Item(Index), NonWicWoman)
        End Get
    End Property
End Class
#End Region
