'''<summary>
'''
''' This table contains information for specific security role needed by the application which is specifically used for filtering the dataviews. 
''' </summary>
Public Class ITORoleCollection
    Inherits DRALENIA.BPDS.BusinessObjectCollection


#Region " public item "

    ''' <summary>
    ''' returns a collection item by index
    ''' </summary>
    ''' <param name="index">item index</param>
    ''' <value></value>
    ''' <remarks></remarks>
    Public ReadOnly Property Item(ByVal index As Int32) As ITORole
        Get
            ' The stored entry is cast directly. An entry that is not an ITORole throws
            ' InvalidCastException.
            Return CType(Me.List(index), ITORole)
        End Get
    End Property

#End Region

End Class
