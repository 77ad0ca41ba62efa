Imports DRALENIA.BPDS.DataAccess

''' <summary>
''' The reference-data calls of the system service that LocalReferenceData makes through
''' Instance: online through the SystemService proxy, offline through the local SystemManager.
''' </summary>
Friend Class SystemServicesAgent
    Inherits ServiceAgentBase

    Friend Sub New()

    End Sub

    ''' <summary>
    ''' The reference tables changed since dttm, one DataTable each, named after the table.
    ''' </summary>
    Public Function GetLocalRefData(ByVal dttm As Date) As DataSet
        Dim dataSet As New DataSet

        If IsOnLine Then
            Dim translator As New Translator
            Dim dataSetXml As String = String.Empty
            Dim transId As String = String.Empty
            Dim timeSpan As String = String.Empty

            translator.ReadXMLResponse(ServiceInstance.SystemServices().GetLocalRefData(dttm), dataSetXml, transId, timeSpan)
            dataSet.ReadXml(New System.IO.StringReader(dataSetXml), XmlReadMode.ReadSchema)
        Else
            dataSet = New WIC.Utilities.SystemManager().GetLocalRefData(dttm)
        End If

        Return dataSet
    End Function

    ''' <summary>
    ''' One reference table, whole, as the only DataTable of the set.
    ''' </summary>
    Public Function GetLocalRefDataTable(ByVal tablename As String) As DataSet
        Dim dataSet As New DataSet

        If IsOnLine Then
            Dim translator As New Translator
            Dim dataSetXml As String = String.Empty
            Dim fieldNameList As String = String.Empty
            Dim maxFieldNameLength As String = String.Empty

            translator.ReadXMLResponse(ServiceInstance.SystemServices().GetLocalRefDataTable(tablename), dataSetXml, fieldNameList, maxFieldNameLength)
            dataSet.ReadXml(New System.IO.StringReader(dataSetXml), XmlReadMode.ReadSchema)
        Else
            dataSet = New WIC.Utilities.SystemManager().GetLocalRefDataTable(tablename)
        End If

        Return dataSet
    End Function

End Class
