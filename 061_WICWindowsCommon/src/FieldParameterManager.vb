' Loads the vendor online application parameter table once, at construction, and answers whether a
' page feature is required. The lookup filters rows by page and feature, and then checks only the
' first match for a "Y" flag.
Imports WIC.ServiceAgents

Public Class FieldParameterManager

    Private mRows As DataTable


    Sub New()
        Dim schema As DataSet = ServiceInstance.VendorServices().GetVendorOnlineApplicationParameters()
        mRows = schema.Tables(0)
    End Sub


    Public Function IsFieldRequired(ByVal pageName As String, ByVal featureName As String) As Boolean
        Dim rows() As DataRow = mRows.Select(String.Format("page = '{0}' and feature = '{1}'", pageName, featureName))
        Dim intIndex As Integer

        ' If no row matches the page and feature, the field counts as not required rather than as
        ' an error.
        If rows.Count = 0 Then
            'Field not entered. Field Not Required
            Return False
        End If

        ' intIndex keeps its default of 0, so only the first matching row is read. Either column
        ' set to exactly "Y" makes the field required.
        If Convert.ToString(rows(intIndex)("staterequired")) = "Y" Or Convert.ToString(rows(intIndex)("value")) = "Y" Then
            'Field is required
            Return True
        End If

        Return False
    End Function

End Class
