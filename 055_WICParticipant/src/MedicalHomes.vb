' Typed collection of MedicalHome objects; the default indexer casts the base item to MedicalHome
' on read and passes the value straight to the base on write.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Public Class MedicalHomes
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "	Constructors	"
#End Region

#Region "	Properties	"
    Default Public Overloads Property Item(ByVal index As Int32) As MedicalHome
        Get
            Return CType(MyBase.Item(index), MedicalHome)
        End Get
        Set(ByVal Value As MedicalHome)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

#Region "	Methods	"
#End Region
End Class
