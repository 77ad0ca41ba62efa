' Fills lstClinic with service sites from the local reference cache. When an agency is given, it
' keeps only that agency's sites. Otherwise it keeps the sites of every agency whose HIDDENAGENCY
' flag is "N". Each site name is then prefixed with its id, the list is sorted by ServiceSiteId
' and bound with no initial selection. SelectedClinicKeys, SelectedClinicIds and GetLocationIds
' read the current selection back as a key array, a CSV of ids, or agency~site pairs.
Imports WIC.Utilities
Imports WIC.LocalCache
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.DataAccess

Public Class ctlAvailableClinics
    ''' <summary>
    ''' Returns an empty array when nothing is selected, and keeps the order of SelectedItems.
    ''' </summary>
    Public ReadOnly Property SelectedClinicKeys() As String()
        Get
            Dim lstResult As New List(Of String)
            For Each srvClinic As ServiceSite In Me.lstClinic.SelectedItems
                Call lstResult.Add(srvClinic.ServiceSiteKey)
            Next
            Return lstResult.ToArray
        End Get
    End Property

    Public Sub LoadLocalClinics(Optional ByVal agencyId As String = "")
        Dim objLocalReferenceData As New LocalReferenceData
        Dim objServiceSites As New ServiceSites

        Try
            ' Every service site row is loaded first, with no filter (Nothing); the agency
            ' restriction is applied afterwards in memory.
            objLocalReferenceData.GetData(LocalReferenceData.TableEnum.REF_SERVICE_SITE, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings(), objServiceSites, Nothing, False)

            ' The default empty agencyId takes the visible-agencies branch below.
            If (agencyId <> String.Empty) Then

                'Filter on the agencyId
                Dim objFilters As DataAccess.Filters = New DataAccess.Filters
                Call objFilters.Add(New DataAccess.Filter("AgencyId", DataAccess.OperatorType.Equal, agencyId), DataAccess.ComparerType.And_)

                ' Search returns a new collection, which replaces the full list of sites.
                objServiceSites = DirectCast(objServiceSites.Search(objFilters), ServiceSites)
                objFilters = Nothing

            Else

                Dim objExcludeFilt As New DataAccess.Filters
                Dim objIncludeFilt As New DataAccess.Filters
                Dim objAgencies As New Agencies

                'Exclude the hidden agencies here
                Call objExcludeFilt.Add(New DataAccess.Filter("HIDDENAGENCY", DataAccess.OperatorType.Equal, "N"), DataAccess.ComparerType.And_)
                ' Despite the variable's name, this filter keeps only agencies whose HIDDENAGENCY
                ' is "N".
                objLocalReferenceData.GetData(LocalReferenceData.TableEnum.REF_AGENCY, WIC.Utilities.Mapping.AgencyMapping.GetMappings(), objAgencies, objExcludeFilt, False)

                objExcludeFilt = Nothing

                For Each objAgency As Agency In objAgencies
                    ' Filters joined with Or_ let a site pass when its AgencyId matches any one of
                    ' the visible agencies.
                    objIncludeFilt.Add(New DataAccess.Filter("AgencyId", DataAccess.OperatorType.Equal, objAgency.AgencyId), DataAccess.ComparerType.Or_)
                Next
                objServiceSites = DirectCast(objServiceSites.Search(objIncludeFilt), ServiceSites)
            End If

            For Each objServSite As ServiceSite In objServiceSites
                ' Renames the bound objects in place, e.g. ServiceSiteId "105" and Name "Main"
                ' become "105 - Main", which is what the list then shows.
                objServSite.Name = objServSite.ServiceSiteId.ToString + " - " + objServSite.Name.ToString
            Next
            objServiceSites.Sort("ServiceSiteId", DataAccess.SortDirection.Ascending)

            With Me.lstClinic
                .BindingContext = New BindingContext
                .DisplayMember = "Name"
                .ValueMember = "ServiceSiteId"
                .DataSource = objServiceSites
                ' Clears the first-item selection that binding causes.
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            Throw ex
        Finally
            objServiceSites = Nothing
            objLocalReferenceData = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Gets the selected clinic ids from the control.
    ''' </summary>
    ''' <returns>The currently selected clinic ids in CSV format.</returns>
    Public Function SelectedClinicIds() As String

        ' Ids are trimmed and joined with commas, e.g. sites "105" and "2" give "105,2"; an empty
        ' selection yields an empty string.
        SelectedClinicIds = String.Empty

        Try
            If (lstClinic.SelectedItems.Count > 0) Then
                For i As Integer = 0 To lstClinic.SelectedItems.Count - 1
                    'Single quotes around each id not needed since in a numeric field
                    If (SelectedClinicIds <> String.Empty) Then
                        SelectedClinicIds = SelectedClinicIds + "," + DirectCast(lstClinic.SelectedItems(i), WIC.Utilities.ServiceSite).ServiceSiteId.Trim()
                    Else
                        SelectedClinicIds = DirectCast(lstClinic.SelectedItems(i), WIC.Utilities.ServiceSite).ServiceSiteId.Trim()
                    End If
                Next
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function GetLocationIds() As String
        Dim objStringBuilder As New Text.StringBuilder

        Try
            If lstClinic.SelectedItems.Count > 0 Then
                For index As Integer = 0 To lstClinic.SelectedItems.Count - 1
                    ' A nonzero Length converts to True, so only later entries are prefixed with a
                    ' comma.
                    If objStringBuilder.Length Then
                        ' Each entry is AgencyId~ServiceSiteId, e.g. "07~105,07~2".
                        Call objStringBuilder.Append("," & DirectCast(lstClinic.SelectedItems(index), WIC.Utilities.ServiceSite).AgencyId.Trim() & "~" & DirectCast(lstClinic.SelectedItems(index), WIC.Utilities.ServiceSite).ServiceSiteId.Trim())
                    Else
                        Call objStringBuilder.Append(DirectCast(lstClinic.SelectedItems(index), WIC.Utilities.ServiceSite).AgencyId.Trim() & "~" & DirectCast(lstClinic.SelectedItems(index), WIC.Utilities.ServiceSite).ServiceSiteId.Trim())
                    End If
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return objStringBuilder.ToString
    End Function

    Private Sub ctlAvailableClinics_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipping the load in design mode keeps the designer from calling into the local
        ' reference cache.
        If Not DesignMode Then
            Call LoadLocalClinics()
        End If
    End Sub
End Class
