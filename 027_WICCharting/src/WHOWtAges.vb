' Typed list of WHOWtAge rows, which the statistics calculator fills with one sex's weight-for-age
' table. Item casts each base item and fails on a row of any other type.
#Region " Option Statements "

Option Explicit On
Option Strict On

#End Region

#Region " Imports "

Imports DRALENIA.BPDS

#End Region

Public Class WHOWtAges
    Inherits BusinessObjectCollection

#Region " Enumerations "

#End Region

#Region " Member Variables "

#End Region

#Region " Constructors "

#End Region

#Region " Methods "

#End Region

#Region " Properties "

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As WHOWtAge
        Get
            Return CType(MyBase.Item(index), WHOWtAge)
        End Get
    End Property

#End Region

#Region " Overriden Methods "


#End Region

End Class
