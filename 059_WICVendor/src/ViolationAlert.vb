' Sets the alert flag on chosen violations of one vendor with a single SQL UPDATE, built from a
' template and run through DBHelper.ExecuteNonQuery. The optional dataset is only held for callers
' and plays no part in the update.
Option Explicit On
Option Strict On

Imports System.Text.RegularExpressions
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor.Mapping
Imports WIC.LocalCache
Imports WIC.Common

Public Class ViolationAlert
    Inherits BusinessManagerBase

    Private ds As dsViolationAlert
    Private mUserID As String

    Public Property DataSet() As dsViolationAlert
        Get
            Return ds
        End Get
        Set(ByVal Value As dsViolationAlert)
            ds = Value
        End Set
    End Property

    Public Sub New(ByVal ViolationClassificationDataSet As dsViolationAlert)

        ds = ViolationClassificationDataSet
    End Sub

    'to initialize object
    Public Sub New()

    End Sub
    Public Sub UpdateViolationAlertFlag(ByVal VvendorId As String, ByVal vViolationIds As String, ByVal vFlag As String)
        Dim query As New System.Text.StringBuilder
        ' Any exception is rethrown to the caller.
        Try
            ' Only digits, commas and whitespace pass this check, for example "12, 15". Any other
            ' text, such as a letter or a quote, ends the call with no update and no error, and
            ' Nothing is treated as an empty string here.
            If Not Regex.IsMatch(If(vViolationIds, String.Empty), "^[0-9,\s]*$") Then Exit Sub
            query.Append(" Update Violation set VIOLATIONALERTFLAG = '{pFlag}' " & vbCrLf)
            query.Append(" WHERE VENDORID = '{pVendorId}' " & vbCrLf)
            query.Append(" AND VIOLATIONID in ( {PViolationId} ) " & vbCrLf)
            query.Replace("{pVendorId}", Replace(VvendorId, "'", "''"))
            query.Replace("{PViolationId}", vViolationIds)
            query.Replace("{pFlag}", Replace(vFlag, "'", "''"))
            DBHelper.ExecuteNonQuery(query.ToString())

        Catch ex As Exception
            Throw
        End Try
    End Sub

End Class
