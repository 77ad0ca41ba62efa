' Typed collection of MedicalClinic objects over BusinessObjectCollection; its indexer casts each
' stored item back to MedicalClinic, which throws InvalidCastException if that slot holds another
' type.
Imports Wic.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

<Serializable()> _
Public Class MedicalClinics
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "	Constructors	"

#End Region


#Region "	Properties	"

    Default Public Overloads Property Item(ByVal index As Int32) As MedicalClinic
        Get
            Return CType(MyBase.Item(index), MedicalClinic)
        End Get
        Set(ByVal Value As MedicalClinic)
            MyBase.Item(index) = Value
        End Set
    End Property

#End Region

#Region "	Methods	"

#End Region


End Class
