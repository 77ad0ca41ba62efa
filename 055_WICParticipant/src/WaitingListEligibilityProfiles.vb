' Typed, serializable wrapper over the base collection; its indexer casts each stored item to
' WaitingListEligibilityProfile and throws InvalidCastException for any other type.
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports System.Data.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.ExceptionHandling
Imports System
''' <summary>
''' The attribute covers only this class; serializing an instance also depends on its base class and
''' its stored items being serializable.
''' </summary>
<Serializable()> Public Class WaitingListEligibilityProfiles
    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As WaitingListEligibilityProfile
        Get
            Return CType(MyBase.Item(index), WaitingListEligibilityProfile)
        End Get
        Set(ByVal Value As WaitingListEligibilityProfile)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
