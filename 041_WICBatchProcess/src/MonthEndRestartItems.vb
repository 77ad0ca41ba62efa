' Wraps BusinessObjectCollection so that indexing by position returns MonthEndRestart directly.
Option Strict On
Option Explicit On
Imports DRALENIA.BPDS
Imports System.Data.SqlClient


Public Class MonthEndRestartItems
  Inherits BusinessObjectCollection

  Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As MonthEndRestart
    Get
      ' DirectCast throws InvalidCastException if the stored item is not a MonthEndRestart.
      Return DirectCast(MyBase.Item(index), MonthEndRestart)
    End Get
  End Property

End Class
