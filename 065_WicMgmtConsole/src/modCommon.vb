' Shared helpers for the management console. A test harness opens a small window whose list, when
' double-clicked, puts canned values into a pair of From/To calendar controls and then raises
' Verify, so a form's date checks can be exercised. Tree-view helpers keep check states in step
' between parent and child nodes and collect tagged nodes into a flat list. ShowDevDebug keeps
' forced on/off state in static variables across calls and otherwise falls back to the debugger or
' an app setting. The remaining functions dump a DataTable as text and turn database nulls into
' default values.
Imports System.Text

Module modCommon

    Public Class TestFromToReportDateRanges

        ''' <summary>
        ''' Both controls must be assigned by the caller before any test routine runs, because each
        ''' routine writes straight to them.
        ''' </summary>
        Public ctlFrom As WIC.Windows.Common.CalendarControl
        Public ctlTo As WIC.Windows.Common.CalendarControl

        Public Event Verify()

        Private lb As New ListBox() 'testing

        Public Sub fFromDateBlank()
            ctlFrom.Value = DBNull.Value
        End Sub
        Public Sub fToDateBlank()
            ctlTo.Value = DBNull.Value
        End Sub
        Public Sub fFromDateGreaterThanToday()
            ctlFrom.Value = Date.Today.AddDays(1)
        End Sub
        Public Sub fToDateGreaterThanToday()
            ctlTo.Value = Date.Today.AddDays(1)
        End Sub


        Public Sub fFromDateGreaterThanToDate()

            ' These strings are parsed with the current culture. Read month-first they give 12 Dec
            ' and 11 Dec, and read day-first they give 12 Dec and 12 Nov, so From is later than To
            ' either way.
            ctlFrom.Value = CDate("12/12/12")
            ctlTo.Value = CDate("12/11/12")

        End Sub

        Public Sub pBothDatesGood()

            ' A 90-day range ending today, which is meant to pass validation.
            ctlFrom.Value = Today.Date.AddDays(-90)
            ctlTo.Value = Today.Date

        End Sub

        Private Sub lbDoubleClick()
            Dim sel As String = lb.Text

            ' The selected text must match a Case string exactly; an empty or unknown selection
            ' changes nothing but still raises Verify.
            Select Case sel

                Case "fFromDateBlank"
                    fFromDateBlank()
                Case "fToDateBlank"
                    fToDateBlank()
                Case "fFromDateGreaterThanToday"
                    fFromDateGreaterThanToday()
                Case "fToDateGreaterThanToday"
                    fToDateGreaterThanToday()
                Case "fFromDateGreaterThanToDate"
                    fFromDateGreaterThanToDate()
                Case "pBothDatesGood"
                    pBothDatesGood()



            End Select

            RaiseEvent Verify()

        End Sub

        Public Sub BuildTestWindow(ByVal frmOwner As Form)
            Dim fTestWindow As New Form()
            fTestWindow.Dock = DockStyle.Fill

            ' Clearing first lets the window be rebuilt without duplicating list entries.
            lb.Items.Clear()


            lb.Items.Add("fFromDateBlank")
            lb.Items.Add("fToDateBlank")
            lb.Items.Add("fFromDateGreaterThanToday")
            lb.Items.Add("fToDateGreaterThanToday")
            lb.Items.Add("fFromDateGreaterThanToDate")
            lb.Items.Add("pBothDatesGood")

            lb.Dock = DockStyle.Fill

            fTestWindow.Controls.Add(lb)
            fTestWindow.Height = 175
            fTestWindow.Width = 200

            ' Places the window against the owner's right edge, level with its top; this needs
            ' StartPosition Manual, which is set below.
            fTestWindow.Location = New Point(frmOwner.Location.X + frmOwner.Width, frmOwner.Location.Y)

            ' Removing the handler before adding it keeps repeated calls from attaching the
            ' handler twice.
            RemoveHandler lb.DoubleClick, AddressOf Me.lbDoubleClick
            AddHandler lb.DoubleClick, AddressOf Me.lbDoubleClick


            fTestWindow.StartPosition = FormStartPosition.Manual
            fTestWindow.Owner = frmOwner
            fTestWindow.Show(frmOwner)


        End Sub

    End Class


#Region " Routines for CheckListTree "

    ''' <summary>
    ''' Needs at least one root node. Each direct child of the first root is updated from its own
    ''' children first, and then the root is updated from those results.
    ''' </summary>
    Public Sub HandleParentNodeChecking(ByVal tvControl As System.Windows.Forms.TreeView)
        For Each CurrChildNode As System.Windows.Forms.TreeNode In tvControl.Nodes(0).Nodes
            CheckNode(CurrChildNode)
        Next

        CheckNode(tvControl.Nodes(0))

    End Sub

    ''' <summary>
    ''' A node ends up checked only if every child is checked; for example, children A checked and B
    ''' unchecked leave the node unchecked. A node with no children is set checked.
    ''' </summary>
    Private Sub CheckNode(ByVal currNode As System.Windows.Forms.TreeNode)
        Dim bIsChecked As Boolean = True

        For Each CurrChildNode As System.Windows.Forms.TreeNode In currNode.Nodes
            If Not CurrChildNode.Checked Then
                bIsChecked = False
                Exit For
            End If
        Next

        currNode.Checked = bIsChecked

    End Sub

    ''' <summary>
    ''' This handles a BeforeCheck-style event, so e.Node.Checked still holds the old state and its
    ''' negation is the new one. Changes made in code report Action Unknown and are skipped, so the
    ''' cascade below does not trigger itself again.
    ''' </summary>
    Public Sub CheckAllChildNodesEvent(ByVal e As System.Windows.Forms.TreeViewCancelEventArgs)
        If Not e.Action = TreeViewAction.Unknown Then
            If e.Node.Nodes.Count > 0 Then
                CheckAllChildNodes(e.Node, Not e.Node.Checked)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Depth-first: sets every descendant, at every level, to the same state.
    ''' </summary>
    Public Sub CheckAllChildNodes(ByVal treeNode As System.Windows.Forms.TreeNode, ByVal nodeChecked As Boolean)
        Dim node As System.Windows.Forms.TreeNode
        For Each node In treeNode.Nodes
            node.Checked = nodeChecked
            If node.Nodes.Count > 0 Then
                CheckAllChildNodes(node, nodeChecked)
            End If
        Next
    End Sub

    Public Sub BuildFlatNodeListIfNonBlankTagData(ByVal oTVNode As System.Windows.Forms.TreeNode, ByVal oNodeList As List(Of System.Windows.Forms.TreeNode))

        Dim oChildNode As System.Windows.Forms.TreeNode

        'if current node has Tag info, add to the collection
        If oTVNode.Tag > "" Then
            oNodeList.Add(oTVNode)
        End If

        For Each oChildNode In oTVNode.Nodes
            'recursively call when current node has children
            BuildFlatNodeListIfNonBlankTagData(oChildNode, oNodeList)
        Next

    End Sub
#End Region

#Region " ShowDevDebug "

    Public Enum ShowDevToolTipOption
        None
        ForceShow
        ForceHide
        ForceReset
    End Enum

    ''' <summary> Sets/Returns whether the ToolTipText is allowed to show. </summary>
    Public Function ShowDevDebug(Optional ByVal pShowDevToolTipOption As ShowDevToolTipOption = ShowDevToolTipOption.None) As Boolean

        ' Static locals keep the forced state between calls for the life of the application.
        Static bShowDevDebug As Boolean '= False
        Static bDevDebugOnOff As Boolean '= False

        Select Case pShowDevToolTipOption
            Case ShowDevToolTipOption.ForceHide
                bDevDebugOnOff = True
                bShowDevDebug = False
            Case ShowDevToolTipOption.ForceShow
                bDevDebugOnOff = False
                bShowDevDebug = True
            Case ShowDevToolTipOption.ForceReset
                bDevDebugOnOff = False
                bShowDevDebug = False
        End Select

        ' Priority order: ForceHide wins even when a debugger is attached, then ForceShow.
        ' Otherwise an attached debugger or the setting "Y" turns the feature on. ForceReset
        ' clears both flags so that only these fallbacks apply. A call with None only reads the
        ' state.
        If bDevDebugOnOff Then
            Return False
        End If

        If bShowDevDebug Then
            Return True
        End If

        If Diagnostics.Debugger.IsAttached Then
            Return True
        End If

        Try
            ' A failure while reading configuration is treated as the feature being off.
            If System.Configuration.ConfigurationManager.AppSettings.Item("ShowDevDebug") = "Y" Then
                Return True
            End If
        Catch ex As Exception
            'ignore
        End Try

        Return False

    End Function
    Public Function ShowTestWindow() As Boolean
        Return ShowDevDebug()

    End Function


#End Region

    Public Function DTtoDebugString(ByVal pDT As DataTable) As String
        ' ColCount is the last column index, so the array below holds one slot per column.
        Dim ColCount As Integer = pDT.Columns.Count - 1

        Dim sbSB As New StringBuilder()
        For Each dr As DataRow In pDT.Rows
            Dim sT(ColCount) As String
            For i As Integer = 0 To ColCount
                ' Each row becomes quoted, comma-joined values ending in ";"; for example, the row
                ' (1, a) gives "1","a";.
                sT(i) = """" & dr(i).ToString & """"
            Next
            sbSB.Append(Join(sT, ","))
            sbSB.Append(";")
        Next

        Return sbSB.ToString
    End Function


    Public Function FixNullString(ByVal o As Object) As String
        Try
            If IsDBNull(o) Then
                Return ""
            Else
                ' Any value that cannot be cast to String also yields an empty string, through the
                ' Catch.
                Return CType(o, String)
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function FixNullInt(ByVal o As Object) As Integer
        If IsDBNull(o) Then
            Return 0
        Else
            Return CType(o, Integer)
        End If
    End Function

    Public Function FixNullDate(ByVal o As Object) As Date
        If IsDBNull(o) Then
            ' DateTime.MinValue marks a null date, so callers must test for it rather than for
            ' Nothing.
            Return DateTime.MinValue
        Else
            Return CType(o, Date)
        End If
    End Function

    Public Function FixNullGUID(ByVal o As Object) As System.Guid

        If IsDBNull(o) Then
            Return System.Guid.Empty
        Else
            ' The Guid is parsed from the value's text, so both a Guid and a Guid-formatted string
            ' are accepted.
            Dim myGuid As New System.Guid(o.ToString)
            Return myGuid
        End If
    End Function


End Module
