' Holds a DataSet of EBT batch data together with a program ID string; the DataSet can be read and
' replaced, while the program ID is only stored privately.
Imports WIC.Common

Public Class EBTBatchData
    Inherits BusinessManagerBase

    Private _wicProgID As String = String.Empty
    Private _ds As DataSet

    Public Property DataSet() As DataSet
        Get
            Return _ds
        End Get
        Set(ByVal value As DataSet)
            _ds = value
        End Set
    End Property
    Public Sub New(ByVal ebtBatchDataSet As DataSet, ByVal wicProgramId As String)
        MyBase.New()
        _ds = ebtBatchDataSet
        _wicProgID = wicProgramId
    End Sub
End Class
