' Answers two lookups over an in-memory dsVendorGeographicalAreas data set: whether any vendor row
' uses a given area id, and whether a custom area name is held by a different area. Both set a
' DataView row filter on a copy of the relevant table, so the data set's own table views keep
' their RowFilter unchanged.
Imports WIC.Common
Public Class VendorGeographicalAreas
    Inherits BusinessManagerBase

    ''' <summary>
    ''' Returns False when the data set is Nothing or has no vendor rows. Otherwise it returns True
    ''' if at least one row has AREAID equal to areaID.
    ''' </summary>
    Public Shared Function IsAreaIDInUse(ByVal dsAllVendorAreas As dsVendorGeographicalAreas, ByVal areaID As Integer) As Boolean

        Try
            If Not dsAllVendorAreas Is Nothing AndAlso dsAllVendorAreas.Vendors.Count > 0 Then

                Dim sFilterString As String = _
                    dsAllVendorAreas.Vendors.AREAIDColumn.ColumnName & " = '" & areaID & "'"

                Dim dtVendorAreas As DataTable = dsAllVendorAreas.Vendors.Copy
                Dim dvVendorAreas As DataView = dtVendorAreas.DefaultView

                dvVendorAreas.RowFilter = sFilterString

                If dvVendorAreas.Count > 0 Then
                    Return True
                End If
            End If

            Return False

        Catch ex As Exception
            Throw ex

        End Try

    End Function

    ''' <summary>
    ''' True when some row with this name belongs to an area other than AreaID, so an area keeping
    ''' its own name is not reported. Example: if "North" is held only by area 5, AreaID 5 gives
    ''' False and AreaID 7 gives True. Name must not be Nothing.
    ''' </summary>
    Public Shared Function NameExists(ByVal dsVGA As dsVendorGeographicalAreas, ByVal Name As String, ByVal AreaID As Integer) As Boolean

        Try
            'Sanitize token:
            Name = Name.Replace("'", "''")

            ' Single quotes were doubled above so the name stays one string literal in the filter
            ' expression: St. Mary's becomes 'St. Mary''s'.
            Dim sFilterString As String = _
                dsVGA.CustomAreas.NAMEColumn.ColumnName & " = '" & Name & "'"

            Dim dtCustomAreas As DataTable = dsVGA.CustomAreas.Copy
            Dim blnNameExists As Boolean = False

            Dim dvCustomAreas As DataView = dtCustomAreas.DefaultView
            dvCustomAreas.RowFilter = sFilterString

            Dim rowAreaID As Integer = -1

            If dvCustomAreas.Count > 0 Then

                Dim drRowView As DataRowView

                For Each drRowView In dvCustomAreas
                    With dsVGA.CustomAreas
                        ' The id is read from the version each row state allows. Added rows use
                        ' Current, deleted rows use Original because their current values cannot
                        ' be read, and other rows use the default version.
                        If drRowView.Row.RowState.Equals(DataRowState.Added) Then
                            rowAreaID = CInt(drRowView.Row.Item(.AREAIDColumn.ColumnName, DataRowVersion.Current))
                        End If

                        If drRowView.Row.RowState.Equals(DataRowState.Deleted) Then
                            rowAreaID = CInt(drRowView.Row.Item(.AREAIDColumn.ColumnName, DataRowVersion.Original))
                        End If

                        If drRowView.Row.RowState.Equals(DataRowState.Modified) Then
                            rowAreaID = CInt(drRowView.Row.Item(.AREAIDColumn.ColumnName))
                        End If

                        If drRowView.Row.RowState.Equals(DataRowState.Unchanged) Then
                            rowAreaID = CInt(drRowView.Row.Item(.AREAIDColumn.ColumnName))
                        End If

                        If Not (rowAreaID.Equals(AreaID)) Then
                            blnNameExists = True
                        End If
                    End With

                Next
                Return blnNameExists
            End If

            Return False
        Catch ex As Exception
            Throw ex
        End Try

    End Function

End Class
