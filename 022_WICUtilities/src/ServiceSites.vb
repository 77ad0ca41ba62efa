' Typed, writable collection of ServiceSite objects with helpers that narrow sites by location.
' GetAuthorizedServiceSites filters the sites already held. GetServiceSitesForUser runs one
' inherited Search per user location and merges the results without duplicates. IsStateEbtEnabled
' returns True on the first EBT-capable site, and False when there is none or the collection is
' empty.
Imports WIC.Security

Public Class ServiceSites
  Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Item "

  Default Public Overloads Property Item(ByVal index As Integer) As ServiceSite
    Get
      Return DirectCast(MyBase.Item(index), ServiceSite)
    End Get
    Set(ByVal value As ServiceSite)
      MyBase.Item(index) = value
    End Set
  End Property

#End Region

#Region " Methods "

  ''' <summary>
  ''' A site is kept when any location matches both its ServiceSiteId (through ClinicId) and its
  ''' AgencyId. The results keep this collection's order and hold the same site objects.
  ''' </summary>
  Public Function GetAuthorizedServiceSites(ByVal clinicLocations As Locations) As ServiceSites
    Dim authorizedSites As New ServiceSites
    For Each site As ServiceSite In Me
      Dim clinicLocation As Location
      For Each clinicLocation In clinicLocations
        If clinicLocation.ClinicId = site.ServiceSiteId And clinicLocation.AgencyId = site.AgencyId Then
          authorizedSites.Add(site)
          ' The loop stops at the first matching location, so a site is added once even when
          ' several locations match it.
          Exit For
        End If
      Next
    Next
    Return authorizedSites
  End Function

  Public Function GetServiceSitesForUser(ByVal userLocations As UserLocations) As ServiceSites
    Dim userSites As New ServiceSites
    Dim siteFilters As DRALENIA.BPDS.DataAccess.Filters
    Dim foundSites As ServiceSites
    Dim assignedLocation As UserLocation
    For Each assignedLocation In userLocations
      siteFilters = New DRALENIA.BPDS.DataAccess.Filters
      siteFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, assignedLocation.AgencyId), DRALENIA.BPDS.DataAccess.ComparerType.And)
      siteFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("ServiceSiteId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, assignedLocation.ClinicId), DRALENIA.BPDS.DataAccess.ComparerType.And)
      foundSites = CType(Search(siteFilters), ServiceSites)
      For Each foundSite As ServiceSite In foundSites
        Dim alreadyAdded As Boolean = False
        For Each existingSite As ServiceSite In userSites
          ' A found site is skipped when the same AgencyId and ServiceSiteId pair is already in
          ' userSites, so overlapping location searches add each site only once.
          If existingSite.ServiceSiteId = foundSite.ServiceSiteId And existingSite.AgencyId = foundSite.AgencyId Then
            alreadyAdded = True
            Exit For
          End If
        Next
        If Not alreadyAdded Then
          userSites.Add(foundSite)
        End If
      Next
    Next
    Return userSites
  End Function

  Public Function IsStateEbtEnabled() As Boolean
    For Each site As ServiceSite In Me
      If site.CanIssueEbt Then
        Return True
      End If
    Next
    Return False
  End Function

#End Region

End Class
