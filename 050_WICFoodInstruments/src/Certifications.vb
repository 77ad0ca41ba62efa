''' <summary>
''' Typed collection of Certification.
''' </summary>
Public Class Certifications
    Inherits BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As Certification
        Get
            Return CType(MyBase.Item(index), Certification)
        End Get
        Set(ByVal Value As Certification)
            MyBase.Item(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' The newest (by CreateDate) certification that is valid today, else the one with the latest
    ''' EffectiveDate. Sorts the collection itself.
    ''' </summary>
    Public ReadOnly Property CurrentCert() As Certification
        Get
            Sort("CreateDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending)
            For Each cert As Certification In Me
                If cert.IsValid Then Return cert
            Next
            Sort("EffectiveDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending)
            Return Item(0)
        End Get
    End Property

End Class
