Imports System
Imports System.ComponentModel
Imports System.Data
Imports WIC.Vendor.Mapping

 
''' <summary>
''' The monitored areas of one visit. It also keeps private copies of the monitor-area and active
''' violation-type reference data, which are loaded on first use.
''' </summary>
Public Class MonitoringAreas
    Inherits DRALENIA.BPDS.BusinessObjectCollection
 
#Region " Constructors "

    Public Sub New()

    End Sub

#End Region

#Region " Properties "

    Default Public Shadows Property Item(ByVal index As Integer) As MonitoringArea
        Get
            Return CType(MyBase.Item(index), MonitoringArea)
        End Get
        Set(ByVal value As MonitoringArea)
            MyBase.Item(index) = value
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Return a monitoring area based on its violation type ID data field
    ''' </summary>
    ''' <param name="ViolationTypeID">The violation type for which the monitoring area is being looked up</param>
    ''' <returns>Monitoring area associated with the specified violation type. </returns>
    ''' <remarks>The lookup is based on the VT ID</remarks>
    Public Function GetItemByViolationType(ByVal ViolationTypeID As String) As MonitoringArea
        ' The current MonitoringArea table contains just a subset of the total as retrieved from the VIOLATIONTYPE reference data
        ' so load this data if necessary
        If mMonitorAreas.Count = 0 Then LoadLocalRefDataFields()

        ' The load above fills only the reference caches, not the items. An item has a
        ' ViolationTypeID only after AddLocalRefDataFieldValues or a caller sets it. Returns
        ' Nothing if no item matches, and the first match wins.
        GetItemByViolationType = Nothing
        For Each monitoringArea As MonitoringArea In Me
            If monitoringArea.ViolationTypeID = ViolationTypeID Then
                GetItemByViolationType = monitoringArea
                Exit For
            End If
        Next

    End Function


    ''' <summary>
    ''' Return a monitoring area based on its ID
    ''' </summary>
    ''' <param name="MonitorAreaID">The monitoring area ID being looked up</param>
    ''' <returns>Monitoring area object</returns>
    ''' <remarks>The monitoring area ID does not denote an index but rather is just an arbitrary ID</remarks>
    Public Function GetItemByMonitorAreaID(ByVal MonitorAreaID As Integer) As MonitoringArea
        GetItemByMonitorAreaID = Nothing
        For Each item As MonitoringArea In Me
            ' Val reads the leading number: "12abc" gives 12, and a non-numeric code gives 0. So
            ' an ID of 0 matches the first item whose code has no leading digits.
            If CInt(Val(item.DescriptionCode)) = MonitorAreaID Then
                GetItemByMonitorAreaID = item
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Save the abuse ID for this monitoring area for passing between the screens.
    ''' </summary>
    ''' <param name="MonitorAreaID">ID of the monitoring area that has an associated abuse</param>
    ''' <param name="AbuseID">The ID of the abuse associated with the vendor</param>
    ''' <remarks></remarks>
    Public Sub SaveAbuseID(ByVal MonitorAreaID As Integer, ByVal AbuseID As Integer)
        ' If no area has this ID, the abuse ID is not stored anywhere.
        Dim MonitoringArea As MonitoringArea = GetItemByMonitorAreaID(MonitorAreaID)
        If (Not MonitoringArea Is Nothing) Then
            MonitoringArea.AbuseId = AbuseID
        End If
    End Sub

    ''' <summary>
    ''' Save the violationID for this violation type for passing between the screens.
    ''' </summary>
    ''' <param name="ViolationTypeID">String of the VT of the violation that was found</param>
    ''' <param name="ViolationID">ID of the monitoring area that has an associated violation</param>
    ''' <remarks></remarks>
    Public Sub SaveViolationID(ByVal ViolationTypeID As String, ByVal ViolationID As Integer)
        ' The lookup may trigger the reference data load first. If no area has this violation
        ' type, nothing is stored.
        Dim MonitoringArea As MonitoringArea = GetItemByViolationType(ViolationTypeID)
        If (Not MonitoringArea Is Nothing) Then
            MonitoringArea.ViolationId = ViolationID
        End If
    End Sub

    ''' <summary>
    ''' Loads reference data to local fields (differs from those actually in the table)
    ''' </summary>
    Private Sub LoadLocalRefDataFields()
        ' get the violation types ref data from the DB - all local for simplicity
        Dim localRefData As New WIC.LocalCache.LocalReferenceData
        localRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ViolationType, ViolationTypeMapping.GetMappings, mViolationTypes, Nothing, False)

        ' Store only active violation types: this is also not a fiiltering task of DB (since a similar violation
        ' type table is also used in CCCO0030 violation tab, where all VTs need to be shown (active and not active)
        Dim Filters As New DRALENIA.BPDS.DataAccess.Filters
        Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("Active", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "Y"), 1)
        ' Search returns a new collection that replaces the cache, so only active types remain.
        ' AddLocalRefDataFieldValues relies on this to blank inactive types.
        mViolationTypes = CType(mViolationTypes.Search(Filters), ViolationTypes)
        mViolationTypes.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

        ' get the monitor area ref data from the DB - all local for simplicity
        localRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.MonitorArea, MonitorAreaMapping.GetMappings, mMonitorAreas, Nothing, False)
        ' The reference areas are sorted by SortValue ascending before any lookup runs.
        mMonitorAreas.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

    End Sub


    ''' <summary>
    ''' Add reference data to fields removed (while saving) from main table
    ''' </summary>
    ''' <remarks>These fields are removed from dep violation main table while saving and required here while fetching
    ''' so that they can be displayed on forms</remarks>
    Public Sub AddLocalRefDataFieldValues()

        ' get the Vendor Monitoring  Areas ref data from the DB (if not already fetched)
        If mMonitorAreas.Count = 0 Then LoadLocalRefDataFields()

        Dim monitorAreaItem As MonitorArea
        Dim violationType As ViolationType
        For Each monitoringAreaItem As MonitoringArea In Me
            'Get the descriptions by comparing Enum values
            If Not mMonitorAreas Is Nothing AndAlso mMonitorAreas.Count > 0 Then
                ' DescriptionCode goes through Val, so "12" looks up 12. When no reference area
                ' matches, the item's fields are left unchanged.
                monitorAreaItem = mMonitorAreas.GetItemByID(Val(monitoringAreaItem.DescriptionCode))
                If Not monitorAreaItem Is Nothing Then
                    monitoringAreaItem.Description = monitorAreaItem.Description

                    ' The ID is copied first and may be cleared just below, so these two steps
                    ' must stay in this order.
                    monitoringAreaItem.ViolationTypeID = monitorAreaItem.ViolationTypeID
                    monitoringAreaItem.IsActive = monitorAreaItem.IsActive

                    'Set Sort Value
                    monitoringAreaItem.SortValue = monitorAreaItem.SortValue

                    ' When the violation type cache is empty, the copied ID is kept without a
                    ' check.
                    If Not mViolationTypes Is Nothing AndAlso mViolationTypes.Count > 0 Then
                        violationType = mViolationTypes.GetItemByID(monitorAreaItem.ViolationTypeID)
                        If violationType Is Nothing Then
                            ' A blank ID means no active violation type, so GetItemByViolationType
                            ' skips this area.
                            monitoringAreaItem.ViolationTypeID = ""
                        End If
                    End If
                End If
            End If

        Next
    End Sub


#End Region

#Region " Member Variables "

    ''' <summary>
    ''' Both start empty, and Count = 0 is the "not loaded" signal. An empty reference table is
    ''' therefore fetched again on every call.
    ''' </summary>
    Private mMonitorAreas As New MonitorAreas
    Private mViolationTypes As New ViolationTypes

#End Region

End Class
