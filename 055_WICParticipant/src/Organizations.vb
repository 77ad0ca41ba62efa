''' <summary>
''' Typed collection of Organization (the one in Organization.TableMaintVersion.vb stays out of the build with the
''' other version of Organization it stands beside).
''' </summary>
<Serializable()>
Public Class Organizations
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As Organization
        Get
            Return CType(MyBase.Item(index), Organization)
        End Get
        Set(ByVal value As Organization)
            MyBase.Item(index) = value
        End Set
    End Property

End Class
