Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor
Imports WIC.Windows.Vendor.EventFollowupUtilities
Imports System.Reflection
Imports System.ComponentModel

''' <summary>
''' Builds the period tree and the period picker for one vendor. The picker list holds every
''' contract period, the gaps between them marked " No Contract", and "All".
''' </summary>
Public Class VendorTreeLoader

    ' Vendor tree view being loaded
    Public TV As WicTreeView
    Public cboContracts As ComboBox

    ' List of all events and followup activities for the vendor
    Public VendorEvents As WIC.Vendor.VendorEvents
    Public VendorID As String
    ' Index of items in the tree by, for example: occurencetype id, 
    '   This is used to quickly find a tree node in the tree given a business object
    Public NodeIndex As Dictionary(Of Integer, List(Of WicTreeNode))
    Private mImageList As ImageList

    Public Const NoContractText As String = " No Contract"

#Region " Events to Node Index "

    ''' <summary>
    ''' Keeps one list of nodes per ID, because the same business object can appear under more than
    ''' one node. A node already in the list is matched by reference and is not added again.
    ''' </summary>
    Public Shared Sub AddToIndex(ByRef index As Dictionary(Of Integer, List(Of WicTreeNode)), ByVal ID As Integer, ByRef Node As WicTreeNode)
        ' Dont add if it alreayd exists in the list. 
        '   This can happen when the participant changes from 
        '   one tab with party to another, but the same node, such as an event or followup activity.
        '   The party is the same, because it is indexed by contract, therefore it's selected node remains unchanged
        If index.ContainsKey(ID) Then
            For Each N As WicTreeNode In index(ID)
                ' If the node is already in the list, then return without adding it again
                If N Is Node Then
                    Return
                End If
            Next
            index(ID).Add(Node)
        Else
            ' Add the node to the index in a new list
            Dim NodeList As New List(Of WicTreeNode)
            NodeList.Add(Node)
            index.Add(ID, NodeList)
        End If
    End Sub
#End Region

    Public Sub New()

    End Sub
    Public Sub New(ByRef TV As WicTreeView, ByRef cboContracts As ComboBox, ByVal vendorId As String, ByVal vendorEvents As VendorEvents)
        Me.TV = TV
        Me.cboContracts = cboContracts
        Me.VendorEvents = vendorEvents
        Me.VendorID = vendorId


        ' Create a dictionary of id number and tree nodes.
        ' This will be used to quickly find tree nodes for given events etc...
        NodeIndex = New Dictionary(Of Integer, List(Of WicTreeNode))
        ' The tree view shares this same dictionary instance, so nodes indexed here are visible
        ' through TV.NodeIndex.
        TV.NodeIndex = NodeIndex

        mImageList = GetEventFollowupImageList(New Size(16, 16))
        TV.ImageList = mImageList

        ' Set the vendor events in the tree view. 
        ' Now it will filter the events displayed in the tree by the 
        '   start and end date of this filter. 
        TV.VendorEvents = vendorEvents
    End Sub

    Private mContractPeriodDates As New List(Of String)


    ''' <summary>
    ''' The period list must be built first, because both the loop and the picker use it.
    ''' </summary>
    Public Sub Load()

        ' Load the contract date range information
        LoadContractDatesListForComboBox()

        TV.Clear()
        ' "All" is skipped because it spans every period and would repeat every event. Each other
        ' period gets its own load.
        For Each ContractDateRange As String In mContractPeriodDates
            ' Get all the events. Then we will filter them in the TV.VendorEvents property
            If ContractDateRange.Trim().ToLower = "all" Then
                ' Exclude the "all" time range from the events load
            Else
                Dim startDate As Date
                Dim endDate As Date
                ' An entry that cannot be parsed stops the whole load rather than dropping that
                ' period's events.
                If Not ConvertContractDescToDates(ContractDateRange, startDate, endDate) Then
                    Throw New Exception("Invalid Contract Range: " + ContractDateRange)
                End If

                Dim events As New VendorEvents()
                ' With no events at all, no period is loaded, so the tree stays empty while the
                ' picker is still filled.
                If Not VendorEvents Is Nothing AndAlso VendorEvents.Count > 0 Then
                    ' Find the events with a start date within this range
                    Dim filter As New Filters()
                    filter.Add(New Filter("StartDate", OperatorType.GreaterThanOrEqual, startDate), ComparerType.And)
                    ' The end bound is the last millisecond of the period's last day, so LessThan
                    ' still takes events on that day. Example: 12/31/2010 ends at 12/31/2010
                    ' 23:59:59.999.
                    filter.Add(New Filter("StartDate", OperatorType.LessThan, endDate), ComparerType.And)
                    events = VendorEvents.Search(filter)
                    events.Sort("StartDate", SortDirection.Ascending)
                    TV.Load(ContractDateRange, events)
                End If
            End If
        Next
        TV.ColorizeTree()
        ' Setting DataSource can raise SelectedIndexChanged, so its handlers are detached while
        ' binding and restored afterwards.
        RemoveCboHandlers(cboContracts)
        cboContracts.DataSource = mContractPeriodDates
        AddCboHandlers(cboContracts)

        ' Runs after the handlers are back, so selecting the first entry reaches them.
        CollapseAndShowFirstNode()

    End Sub

#Region " Find Audit Nodes "
    ''' <summary>
    ''' This returns the first audit node found in the nodes
    ''' </summary>
    ''' <param name="tvNode"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function FindAuditNodes(ByVal tvNode As WicTreeNode) As WicTreeNode
        Dim aTreeNode As WicTreeNode = Nothing
        If tvNode.Nodes.Count > 0 Then
            For Each aTreeNode In tvNode.Nodes
                If aTreeNode.NodeInfo.TypeId = OccurenceTypeEnum.Audit Then
                    Return aTreeNode
                Else
                    Dim found As WicTreeNode = FindAuditNodes(aTreeNode)
                    If found IsNot Nothing Then Return found
                End If
            Next
        End If
        Return Nothing
    End Function


#End Region


    ''' <summary>
    ''' Parses a period entry into an inclusive date range. "All" and the plain no-contract entry
    ''' mean every date, and "Before" gives no lower bound. Example: "01/01/2011 -02/28/2011 No
    ''' Contract" becomes 01/01/2011 00:00 to 02/28/2011 23:59:59.999. Returns False instead of
    ''' throwing on bad input, including Nothing.
    ''' </summary>
    Public Shared Function ConvertContractDescToDates(ByVal Text As String, ByRef StartDate As Date, ByRef EndDate As Date) As Boolean
        Try

            ' 10/14/2010 - 10/13/2009 No Contract
            ' All
            If Text.ToLower().Trim() = "all" OrElse Text = VendorTreeLoader.NoContractText Then
                StartDate = Date.MinValue
                EndDate = Date.MaxValue
                Return True
            End If

            Dim DateStr() As String = Text.Replace(VendorTreeLoader.NoContractText, "").Split("-"c)
            ' Fewer than two parts means there is no dash, and so no range.
            If DateStr.Length < 2 Then Return False
            Dim success As Boolean = True
            If DateStr(0).ToLower().Contains("before") Then
                StartDate = Date.MinValue
            Else
                If Not Date.TryParse(DateStr(0).Trim(), StartDate) Then
                    success = False
                End If
            End If
            DateStr(1) = DateStr(1).Trim()
            ' Keeps only the text up to the first space, so anything after the end date is
            ' ignored.
            If DateStr(1).Trim().Contains(" ") Then
                DateStr(1) = DateStr(1).Substring(0, DateStr(1).IndexOf(" "))
            End If
            If Not Date.TryParse(DateStr(1).Trim(), EndDate) Then
                success = False
            End If
            ' Set the end date to the last moment of the end date, that is
            ' 11:59:59.99 pm of that day, that is the day before the 
            ' next days start time
            EndDate = EndDate.Date.AddDays(1).AddMilliseconds(-1)
            Return success
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Expands the last root node and every level under its last child. All other nodes stay
    ''' collapsed.
    ''' </summary>
    Public Sub CollapseAndShowLastNode()

        TV.CollapseAll()
        If TV.Nodes.Count = 0 Then Return
        Dim lastIndex As Integer = TV.Nodes.Count - 1
        TV.Nodes(lastIndex).Expand()
        If TV.Nodes(lastIndex).Nodes.Count > 0 Then
            TV.Nodes(lastIndex).Nodes(TV.Nodes(lastIndex).Nodes.Count - 1).ExpandAll()
        End If

    End Sub


    ''' <summary>
    ''' Selects the first contract combo box item and expands
    '''   the first node.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CollapseAndShowFirstNode()
        ' After Load, the period list always has at least one entry: "All" when contracts exist,
        ' or the no-contract entry otherwise. So index 0 exists.
        cboContracts.SelectedIndex = 0
        TV.CollapseAll()
        If TV.Nodes.Count > 0 Then
            TV.Nodes(0).Expand()
        End If
    End Sub

    Private FieldInfoValue As Object
    Private list As EventHandlerList
    Private EventDelegate As Object
    ''' <summary>
    ''' Detaches every SelectedIndexChanged handler at once. It does this by reading the control's
    ''' private event key and its protected Events list through reflection. The key and the removed
    ''' delegate are kept in fields, so AddCboHandlers must follow on the same control before this
    ''' is called again.
    ''' </summary>
    Public Sub RemoveCboHandlers(ByVal ctl As Control)
        ' Finding FieldInfo object
        Dim fieldInfo As FieldInfo = _
          ctl.[GetType]().GetField("EVENT_SELECTEDINDEXCHANGED", _
          BindingFlags.[Static] Or BindingFlags.NonPublic)
        ' Mono's ComboBox keeps the same event key under another name.
        If fieldInfo Is Nothing Then fieldInfo = GetType(ComboBox).GetField("SelectedIndexChangedEvent", BindingFlags.[Static] Or BindingFlags.NonPublic)
        ' using GetValue()
        FieldInfoValue = fieldInfo.GetValue(ctl)
        ' Find event property
        Dim propInfo As PropertyInfo = ctl.[GetType]().GetProperty("Events", _
          BindingFlags.Instance Or BindingFlags.NonPublic)
        list = CType(propInfo.GetValue(ctl, Nothing), EventHandlerList)
        ' Remove Handler
        EventDelegate = list(FieldInfoValue)
        list.RemoveHandler(FieldInfoValue, EventDelegate)
    End Sub
    Public Sub AddCboHandlers(ByVal ctl As Control)
        ' Add Handler
        list.AddHandler(FieldInfoValue, EventDelegate)
    End Sub

    ''' <summary>
    ''' Builds the period list oldest first, then reverses it. Each gap is measured against the
    ''' previous row only, so the rows must come in ascending date order. Example: rows 01/01/2010 -
    ''' 12/31/2010 and 03/01/2011 - 02/28/2012, with today 06/15/2012, give after the reverse: All,
    ''' 02/29/2012 -06/15/2012 No Contract, 03/01/2011 - 02/28/2012, 01/01/2011 -02/28/2011 No
    ''' Contract, 01/01/2010 - 12/31/2010, No Contract Before - 12/31/2009.
    ''' </summary>
    Private Sub LoadContractDatesListForComboBox()

        mContractPeriodDates.Clear()
        Dim dsDates As DataSet = Wic.ServiceAgents.ServiceInstance.VendorServices().GetContractPeriodDates(VendorID)

        ' Add the contract date description to the combobox
        Dim contractStartDate As Date
        Dim contractEndDate As Date
        ' With no contracts there is a single entry that stands for all dates, and no "All" entry.
        If dsDates.Tables(0).Rows.Count = 0 Then
            mContractPeriodDates.Add(NoContractText)

        Else

            For Each row As DataRow In dsDates.Tables(0).Rows

                ' This placeholder is shown in the error if reading the column fails.
                Dim row1Text As String = "INIT"
                Try
                    row1Text = row("CONTRACTDATE").ToString
                    Dim fromDate As Date
                    Dim ToDate As Date
                    If Not ConvertContractDescToDates(row1Text, fromDate, ToDate) Then
                        Throw New Exception("Invalid Contract Range: " + row1Text)
                    End If
                    If mContractPeriodDates.Count = 0 Then
                        ' The first contract gets an open-ended gap before it.
                        mContractPeriodDates.Add(" No Contract Before - " + Format(fromDate.AddDays(-1), "MM/dd/yyyy"))
                    Else
                        ' contractEndDate holds the end-of-day time. Back-to-back contracts
                        ' therefore give no gap, while one missing day gives a one-day gap.
                        ' Example: an end of 12/31/2010 and a next start of 01/02/2011 give
                        ' 01/01/2011 -01/01/2011.
                        If fromDate.AddDays(-1) > contractEndDate Then
                            mContractPeriodDates.Add(Format(contractEndDate.AddDays(1), "MM/dd/yyyy") & " -" & Format(fromDate.AddDays(-1), "MM/dd/yyyy") & NoContractText)
                        End If
                    End If


                    mContractPeriodDates.Add(row1Text)
                    contractStartDate = fromDate
                    contractEndDate = ToDate
                Catch ex As Exception
                    Throw New Exception("Invalid Contract Range: " + row1Text, ex)
                End Try
            Next
            ' Today is midnight, so a contract ending today or later adds no trailing gap.
            If contractEndDate < Today Then
                mContractPeriodDates.Add(Format(contractEndDate.AddDays(1), "MM/dd/yyyy") & " -" & Format(Today, "MM/dd/yyyy") & NoContractText)
            End If
            mContractPeriodDates.Add("All")
            mContractPeriodDates.Reverse()
        End If

    End Sub


End Class
