Partial Class dsEnrolleesByCountyMunicipality
	Partial Class EnrolleesByCountyMunicipalityDataTable

	End Class
End Class
