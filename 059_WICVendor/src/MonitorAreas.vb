 
''' <summary>
''' Typed collection of MonitorArea reference records.
''' </summary>
Public Class MonitorAreas
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Properties"

    Default Shadows Property Item(ByVal index As Integer) As MonitorArea
        Get
            Return DirectCast(MyBase.Item(index), MonitorArea)
        End Get
        Set(ByVal value As MonitorArea)
            MyBase.Item(index) = value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' This method returns the monitoring area with the specified ID.
    ''' </summary>
    ''' <param name="ID">The ID of the monitoring area to return</param>
    ''' <returns>A monitoring area object</returns>
    ''' <remarks>The ID of a monitoring area has no relevance to the business process (index into array, etc)</remarks>
    Public Function GetItemByID(ByVal ID As Integer) As MonitorArea

        ' Returns Nothing when no item matches, and the first match wins. The String ID is
        ' converted to a number for the comparison, so "07" matches 7.
        GetItemByID = Nothing
        For Each MonitorArea As MonitorArea In Me
            If MonitorArea.MonitorAreaId = ID Then
                GetItemByID = MonitorArea
                Exit For
            End If
        Next

    End Function

#End Region
End Class
