' Typed list of WHOWeightLength rows. The default Item indexer hides the base one and casts each
' stored object, so a stored object of any other type raises an invalid-cast error when it is
' read.
#Region " Option Statements "

Option Explicit On
Option Strict On

#End Region

#Region " Imports "

Imports DRALENIA.BPDS

#End Region

Public Class WHOWeightLengths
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

    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As WHOWeightLength
        Get
            Return CType(MyBase.Item(index), WHOWeightLength)
        End Get
    End Property

#End Region

#Region " Overriden Methods "


#End Region

End Class
