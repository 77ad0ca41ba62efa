' A collection of clinic-to-skeleton links with a typed indexer and two lookups keyed on a
' selected clinic ID and a skeleton clinic ID. Both lookups scan the items in order, compare both
' IDs in upper case and stop at the first match. One returns that item, or Nothing if there is no
' match. The other returns whether a match exists and writes its inputs and result to a shared
' trace source.
#Region "MIMETO_SkeletonsForSelectedClinics Definition"
Public Class MIMETO_SkeletonsForSelectedClinics
    Inherits DRALENIA.BPDS.BusinessObjectCollection
#Region " Member Variables "
    Const CLASS_VERSION As String = "1.00.10"
    ''' <summary>
    ''' A single trace source serves all instances. It is named from the declaring type's full name
    ''' and passes events of every level.
    ''' </summary>
    Private Shared mTS As New TraceSource(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.FullName, SourceLevels.All)

#End Region

#Region " Constructors/Destructors "
#End Region

#Region " Public/Protected Methods "
    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As MIMETO_SkeletonsForSelectedClinic
        Get
            Return CType(MyBase.Item(index), MIMETO_SkeletonsForSelectedClinic)
        End Get
    End Property


#End Region

#Region " Properties "
    Public ReadOnly Property ClassVersion() As String
        Get
            Return CLASS_VERSION
        End Get
    End Property


    Public ReadOnly Property GetItemForASelectedClinic(ByVal pSelectedClinic As String, _
                                ByVal pIsThisSkeletonClinicSelected As String) As MIMETO_SkeletonsForSelectedClinic
        Get
            Dim bRet As MIMETO_SkeletonsForSelectedClinic = Nothing
            For Each obj As MIMETO_SkeletonsForSelectedClinic In Me
                ' Upper-casing both sides makes the match ignore case, so clinic a01 with skeleton
                ' b02 finds a stored A01/B02 pair. A Nothing argument throws once there is an item
                ' to compare.
                If obj.SelectedClinicID.ToUpper = pSelectedClinic.ToUpper AndAlso obj.SkeletonClinicID.ToUpper = pIsThisSkeletonClinicSelected.ToUpper Then
                    bRet = obj
                    Exit For
                End If
            Next
            Return bRet

        End Get
    End Property
    Public ReadOnly Property IsSkeletonForASelectedClinic(ByVal pSelectedClinic As String, _
                                ByVal pIsThisSkeletonClinicSelected As String) As Boolean
        Get
            Dim bRet As Boolean = False
            For Each obj As MIMETO_SkeletonsForSelectedClinic In Me
                If obj.SelectedClinicID.ToUpper = pSelectedClinic.ToUpper AndAlso obj.SkeletonClinicID.ToUpper = pIsThisSkeletonClinicSelected.ToUpper Then
                    bRet = True
                    Exit For
                End If
            Next
            mTS.TraceEvent(TraceEventType.Information, 0, "IsSkeletonForASelectedClinic.pstrSelectedClinic={0},pstrIsThisSkeletonClinicSelected={1},bRet={2}", _
                           pSelectedClinic.ToString(), _
                           pIsThisSkeletonClinicSelected.ToString(), _
                           bRet)

            Return bRet
        End Get
    End Property

#End Region
End Class
#End Region
