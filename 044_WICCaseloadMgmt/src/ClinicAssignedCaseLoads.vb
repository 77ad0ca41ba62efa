''' <summary>
''' Typed collection of ClinicAssignedCaseLoad objects; the indexer casts each stored element back
''' to that type.
''' </summary>
Public Class ClinicAssignedCaseLoads
	Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Public Methods"
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As ClinicAssignedCaseLoad
        Get
            Return CType(MyBase.Item(index), ClinicAssignedCaseLoad)
        End Get
    End Property
#End Region

End Class
