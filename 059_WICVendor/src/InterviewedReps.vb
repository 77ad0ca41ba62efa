' Typed collection of InterviewedRep objects; its indexer reads and writes the base collection by
' position, casting on read, which throws for an element of another type.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

''' <summary>
''' Summary description for InterviewedReps.
''' </summary>
Public Class InterviewedReps
    Inherits BusinessObjectCollection

#Region " Class Member Declarations "
    Default Public Overloads Property Item(ByVal index As Integer) As InterviewedRep
        Get
            Return CType(MyBase.Item(index), InterviewedRep)
        End Get
        Set(ByVal Value As InterviewedRep)
            MyBase.Item(index) = Value
        End Set
    End Property


#End Region

End Class
