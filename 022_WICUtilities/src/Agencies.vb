Imports Microsoft.VisualBasic

''' <summary>
''' Typed collection of Agency objects. The filter methods return a new Agencies that holds the
''' same Agency instances in their original order; this collection is left unchanged.
''' </summary>
Public Class Agencies
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' DirectCast throws InvalidCastException if the element at index is not an Agency.
    ''' </summary>
    Public Overloads Default ReadOnly Property Item(ByVal index As Integer) As Agency
        Get
            Return DirectCast(MyBase.Item(index), Agency)
        End Get
    End Property


    ''' -----------------------------------------------------------------------------
    ''' 
    ''' Function:	GetAuthorizedAgencies
    ''' 
    ''' <summary>
    ''' Get authorized agencies by checking agency id
    ''' </summary>
    ''' <param name="agencyLocations">Agency locations of logged in user.</param>
    ''' <returns>List of authorized agencies.</returns>
    ''' <remarks>
    ''' </remarks>
    ''' <history>
    ''' 	6/14/2005	Created
    ''' 	10/11/2007	Changed method to remove duplicate code
    ''' </history>
    ''' -----------------------------------------------------------------------------
    Public Function GetAuthorizedAgencies(ByVal agencyLocations As WIC.Security.Locations) As Agencies
        Dim lAgencies As New Agencies
        Dim lAgency As Agency
        Dim lLocation As WIC.Security.Location

        ' Each agency is checked against every location of the user. When this collection is
        ' non-empty, a Nothing agencyLocations throws, and an empty one gives an empty result.
        For Each lAgency In Me
            For Each lLocation In agencyLocations
                ' The agency side is always trimmed by its getter, so stored padding on the
                ' agency id cannot stop a match.
                If lLocation.AgencyId = lAgency.AgencyId Then
                    lAgencies.Add(lAgency)

                    ' Leaving the inner loop after the first match adds each agency at most
                    ' once, even when several locations carry the same agency id.
                    Exit For
                End If
            Next
        Next

        Return lAgencies
    End Function

    ''' -----------------------------------------------------------------------------
    ''' 
    ''' Function:	GetNonHiddenAgencies
    ''' 
    ''' <summary>
    ''' Gets the non hidden agencies.
    ''' </summary>
    ''' <returns>List of non hidden agencies.</returns>
    ''' <remarks>
    ''' </remarks>
    ''' <history>
    ''' 	7/05/2011	Created 
    ''' </history>
    ''' -----------------------------------------------------------------------------
    Public Function GetNonHiddenAgencies() As Agencies
        Dim lAgencies As New Agencies
        Dim lAgency As Agency

        ' Together with GetHiddenAgencies, this splits the collection into two disjoint parts.
        For Each lAgency In Me
            If Not lAgency.IsHiddenAgency Then
                lAgencies.Add(lAgency)
            End If
        Next

        Return lAgencies
    End Function

    ''' -----------------------------------------------------------------------------
    ''' 
    ''' Function:	GetHiddenAgencies
    ''' 
    ''' <summary>
    ''' Gets the hidden agencies.
    ''' </summary>
    ''' <returns>List of hidden agencies.</returns>
    ''' <remarks>
    ''' </remarks>
    ''' <history>
    ''' 	7/05/2011	Created 
    ''' </history>
    ''' -----------------------------------------------------------------------------
    Public Function GetHiddenAgencies() As Agencies
        Dim lAgencies As New Agencies
        Dim lAgency As Agency

        For Each lAgency In Me
            If lAgency.IsHiddenAgency Then
                lAgencies.Add(lAgency)
            End If
        Next

        Return lAgencies
    End Function
End Class
