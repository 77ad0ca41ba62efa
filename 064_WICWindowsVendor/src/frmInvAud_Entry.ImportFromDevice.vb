' Imports an inventory count exported by a connected device into the vendor inventory grid. The
' device's export file is first copied into a local temp file through OpenNETCF RAPI. The copy is
' then read twice. The first pass checks each line's format and ranges and makes sure at least one
' line maps to an acceptable food item, so a bad file is rejected before the grid is touched. The
' second pass adds or merges one grid row per line, and the FirstAudit and ByUPC flags pick which
' UPC, food distribution item and list lookups decide a line's food item. A step-by-step trace is
' built throughout and is posted to the exception log service every time the handler ends, whether
' or not the import succeeded.
Option Explicit On
Imports System.Data.SqlClient
Imports WIC.Windows.Common
Imports WIC.ServiceAgents
Imports WIC.FoodInstruments
Imports WIC.LocalCache
Imports System.Collections.Generic
Imports OpenNETCF.Desktop.Communication
Imports System.Threading
Imports System.IO

Partial Public Class frmInvAud_Entry
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole import on the UI thread. The early Exit Sub paths (no device, or the user
    ''' declines to overwrite) still pass through both Finally blocks, so the temp file is deleted,
    ''' the button is re-enabled and the trace is logged.
    ''' </summary>
    Private Sub btnImportFromDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportFromDevice.Click
        ' Loop index shared by both grid searches below.
        Dim lnno As New Integer
        ' Trace of every step, with "<BR>" as the separator. It is attached to any caught
        ' exception and always posted by the outer Finally, so steps worth diagnosing should be
        ' appended here.
        Dim sDebugStr As String = ""
        Try
            Dim TempFileName As String
            Dim DeviceFileName As String
            ' GetTempFileName creates an empty file under a unique name. It is deleted straight
            ' away so that the File.Exists test further down is true only when the device copy
            ' actually produced it.
            TempFileName = Path.GetTempFileName
            sDebugStr &= "Temp  file =  " & TempFileName & "<BR>"
            Try
                ' Blocks a second click from starting an overlapping import while this one runs;
                ' the inner Finally turns it back on.
                btnImportFromDevice.Enabled = False
                If File.Exists(TempFileName) Then
                    sDebugStr &= "Delete  file  <BR>"
                    File.Delete(TempFileName)
                End If

                ' Fixed location of the export on the device; when it is absent nothing is
                ' imported.
                DeviceFileName = "\Application\Inventory\Export.txt"
                sDebugStr &= "Device File =  " & DeviceFileName & "<BR>"
                ' The Using block ends the RAPI object's lifetime on every way out of the block,
                ' including the Exit Sub below.
                Using Rapi As New OpenNETCF.Desktop.Communication.RAPI
                    ' With no device present the user is told and the handler leaves; both Finally
                    ' blocks still run.
                    If Not Rapi.DevicePresent Then
                        sDebugStr &= "Device not found <BR>"
                        MsgBox("Device not found.", MsgBoxStyle.Exclamation, Me.Text)
                        Exit Sub
                    End If

                    Rapi.Connect(True)

                    ' A missing device file only shows a message. The temp file then stays
                    ' deleted, so the import block below is skipped and the handler finishes
                    ' normally.
                    If Not Rapi.DeviceFileExists(DeviceFileName) Then
                        sDebugStr &= "No Inventory File on device. <BR>"
                        MsgBox("No Inventory File on device.", MsgBoxStyle.Exclamation, Me.Text)
                    Else
                        sDebugStr &= "Device File found <BR>"
                        ' The device file is written to the temp file, which is what the
                        ' File.Exists test below looks for.
                        Rapi.CopyFileFromDevice(TempFileName, DeviceFileName)
                        sDebugStr &= "Copy File <BR>"
                        sDebugStr &= "Disconnect <BR>"
                        Rapi.Disconnect()
                    End If

                End Using
                ' False when the device had no export file, in which case the grid is left as it
                ' was.
                If File.Exists(TempFileName) Then
                    sDebugStr &= "The File Exists. <BR>"
                    Dim lines() As String

                    Dim Fields() As String
                    Dim Line As String
                    Dim sPrice As String
                    Dim Price As Decimal
                    Dim Qty As Decimal
                    Dim UPC As String
                    Dim FoodItem As String
                    ' Set once any line resolves to a food item; a file in which no line does is
                    ' rejected as invalid.
                    Dim HavePassedFirstFood As Boolean

                    ' The whole file is held in memory because it is walked twice, once to
                    ' validate and once to load.
                    lines = File.ReadAllLines(TempFileName)
                    sDebugStr &= "Read All Lines, cnt = " & lines.Length & "<BR>"
                    ' First pass: validates and resolves every line but never writes to the grid,
                    ' so an exception here leaves the existing rows untouched. Blank or
                    ' whitespace-only lines are skipped in both passes.
                    For Each Line In lines
                        sDebugStr &= "line = " & Line & "<BR>"
                        If Line.Trim <> "" Then
                            ' Each line is expected to be price,quantity,UPC. Values are not
                            ' quoted, so a comma inside any value gives the wrong field count and
                            ' rejects the file.
                            Fields = Line.Split(CChar(","))
                            sDebugStr &= "fields count = " & Fields.Length & "<BR>"

                            ' Exactly three fields are required; any other count throws before the
                            ' grid is changed.
                            If Fields.Count <> 3 Then
                                Throw New Exception("Invalid file")
                            End If
                            sDebugStr &= "File is valid   <BR>"
                            sPrice = Fields(0).Trim
                            sDebugStr &= "sPrice = " & sPrice & "<BR>"
                            ' Val reads only the leading numeric part and gives 0 for text it
                            ' cannot parse, so a malformed price becomes 0 rather than throwing.
                            Price = CDec(Val(sPrice))
                            sDebugStr &= "Price = " & Price & "<BR>"
                            ' A price with no decimal point is read as implied cents: the last two
                            ' digits are cents and any digits before them are whole units. For
                            ' "1234", Right gives "34" → 0.34, then "12" is added → 12.34. For "5"
                            ' the result is just 0.05, because the length is not over 2.
                            If Not sPrice.Contains(".") Then
                                sDebugStr &= "No Decimal <BR>"
                                Price = CDec(Val(Microsoft.VisualBasic.Right(sPrice, 2)) / 100)
                                sDebugStr &= "Price = " & Price & "<BR>"
                                If sPrice.Length > 2 Then
                                    sDebugStr &= "sPrice.lenght >2   <BR>"
                                    Price += Val(sPrice.Substring(0, sPrice.Length - 2))
                                    sDebugStr &= "Price = " & Price & "<BR>"
                                End If
                            End If

                            ' Quantity is taken as written, with no implied decimals; unreadable
                            ' text becomes 0.
                            Qty = CDec(Val(Fields(1).Trim))
                            sDebugStr &= "Qty = " & Qty & "<BR>"
                            If UBound(Fields) < 2 Then
                                Throw New Exception("Invalid file.")
                            End If
                            ' An empty UPC is rejected. This also keeps the Substring(1,
                            ' UPC.Length - 1) calls below from being given a length of -1.
                            If Fields(2).Trim = "" Then
                                Throw New Exception("Invalid file.")
                            End If
                            UPC = Fields(2).Trim
                            sDebugStr &= "UPC = " & UPC & "<BR>"

                            ' Out-of-range values abort the whole import with "Invalid file."
                            ' before any row changes. The limits are price 0 to 999.99 and
                            ' quantity 0 to 9999, so "100000" (1000.00 with implied cents) fails.
                            If Price < 0D Or Price > 999.99 Then
                                Throw New Exception("Invalid file.")
                            End If

                            If Qty < 0D Or Qty > 9999D Then
                                Throw New Exception("Invalid file.")
                            End If
                            sDebugStr &= "firstAudit = " & FirstAudit & "<BR>"
                            sDebugStr &= "Dropdownloaded <BR>"
                            ' Empty means the line matched nothing acceptable; each branch below
                            ' sets it only on a match.
                            FoodItem = ""
                            sDebugStr &= "ByUPC = " & ByUPC & "<BR>"
                            ' FirstAudit chooses between the audit flags plus the initial lists
                            ' and, otherwise, the acceptable lists. ByUPC chooses whether the food
                            ' item is the UPC code itself or the description of the food
                            ' distribution item the UPC points to. Each branch tries the UPC as
                            ' read and then without its first character, and a match on the
                            ' shorter form overrides the first.
                            If FirstAudit Then
                                If ByUPC Then
                                    sDebugStr &= "1UPC = " & UPC & "<BR>"
                                    Dim thisUPC As New UPC
                                    ' A UPC qualifies when its mUPCs record is flagged
                                    ' IsIncludeInInventoryAudit or the code is in
                                    ' mListOfInitialUPC, so a code missing from mUPCs can still
                                    ' pass through the initial list.
                                    thisUPC = mUPCs.GetUPCItem(UPC)
                                    If ((thisUPC IsNot Nothing) AndAlso thisUPC.IsIncludeInInventoryAudit) Or _
                                        mListOfInitialUPC.Contains(UPC) Then
                                        FoodItem = UPC
                                    End If
                                    sDebugStr &= "1FoodItem = " & FoodItem & "<BR>"
                                    ' The second try drops the leading character, so
                                    ' "012345678905" is also looked up as "12345678905"; for a
                                    ' one-character UPC this is the empty string.
                                    thisUPC = mUPCs.GetUPCItem(UPC.Substring(1, UPC.Length - 1))

                                    If ((thisUPC IsNot Nothing) AndAlso thisUPC.IsIncludeInInventoryAudit) Or _
                                        mListOfInitialUPC.Contains(UPC.Substring(1, UPC.Length - 1)) Then
                                        ' When mUPCs has a record, its stored UpcCd becomes the
                                        ' food item rather than the shortened string.
                                        FoodItem = If(thisUPC IsNot Nothing, thisUPC.UpcCd, UPC.Substring(1, UPC.Length - 1))
                                    End If
                                Else
                                    sDebugStr &= "2UPC = " & UPC & "<BR>"
                                    Dim thisUPC As New UPC
                                    Dim thisFDI As New FoodDistributionItem
                                    thisUPC = mUPCs.GetUPCItem(UPC)
                                    If thisUPC IsNot Nothing Then
                                        If thisUPC.DistributionItemID > 0 Then
                                            thisFDI = mFDIs.GetFoodDistributionItem(thisUPC.DistributionItemID)
                                            ' A UPC qualifies when both it and its food
                                            ' distribution item are flagged for inventory audit,
                                            ' or when the item's ID is in mListOfInitialID. The
                                            ' item's Description becomes the grid name, and a UPC
                                            ' whose DistributionItemID is 0 or less is never
                                            ' matched.
                                            If (thisUPC.IsIncludeInInventoryAudit And (thisFDI IsNot Nothing AndAlso thisFDI.IsIncludeInInventoryAudit)) OrElse _
                                                (thisFDI IsNot Nothing AndAlso mListOfInitialID.Contains(thisFDI.DistributionItemId)) Then
                                                FoodItem = thisFDI.Description
                                            End If
                                        End If
                                    End If
                                    sDebugStr &= "2FoodItem = " & FoodItem & "<BR>"
                                    thisUPC = mUPCs.GetUPCItem(UPC.Substring(1, UPC.Length - 1))
                                    If thisUPC IsNot Nothing Then
                                        If thisUPC.DistributionItemID > 0 Then
                                            thisFDI = mFDIs.GetFoodDistributionItem(thisUPC.DistributionItemID)
                                            If (thisUPC.IsIncludeInInventoryAudit And (thisFDI IsNot Nothing AndAlso thisFDI.IsIncludeInInventoryAudit)) OrElse _
                                                (thisFDI IsNot Nothing AndAlso mListOfInitialID.Contains(thisFDI.DistributionItemId)) Then
                                                FoodItem = thisFDI.Description
                                                sDebugStr &= "2bFoodItem = " & FoodItem & "<BR>"
                                            End If
                                        End If
                                    End If
                                End If

                            Else
                                ' Later audits accept only what the acceptable lists name; the
                                ' audit flags are not consulted.
                                If ByUPC Then
                                    sDebugStr &= "1UPC = " & UPC & "<BR>"
                                    ' A Nothing or empty mListOfAcceptableUPC means no UPC
                                    ' qualifies in this mode.
                                    If mListOfAcceptableUPC IsNot Nothing AndAlso mListOfAcceptableUPC.Count > 0 Then
                                        If mListOfAcceptableUPC.Contains(UPC) Then
                                            FoodItem = UPC
                                        End If
                                    End If
                                    sDebugStr &= "1FoodItem = " & FoodItem & "<BR>"
                                    If mListOfAcceptableUPC IsNot Nothing AndAlso mListOfAcceptableUPC.Count > 0 Then
                                        ' In this pass the shortened form counts only when mUPCs
                                        ' also holds a record for it, and that record's UpcCd is
                                        ' used.
                                        If mListOfAcceptableUPC.Contains(UPC.Substring(1, UPC.Length - 1)) Then
                                            Dim thisUPC As New UPC
                                            thisUPC = mUPCs.GetUPCItem(UPC.Substring(1, UPC.Length - 1))
                                            If thisUPC IsNot Nothing Then
                                                FoodItem = thisUPC.UpcCd
                                            End If
                                        End If
                                    End If
                                Else
                                    sDebugStr &= "2UPC = " & UPC & "<BR>"
                                    Dim thisUPC As New UPC
                                    Dim thisFDI As New FoodDistributionItem
                                    thisUPC = mUPCs.GetUPCItem(UPC)
                                    If thisUPC IsNot Nothing Then
                                        If thisUPC.DistributionItemID > 0 Then
                                            thisFDI = mFDIs.GetFoodDistributionItem(thisUPC.DistributionItemID)
                                            If thisFDI IsNot Nothing Then
                                                ' Only mListOfAcceptableID decides here; the UPC and
                                                ' item audit flags play no part.
                                                If mListOfAcceptableID.Contains(thisFDI.DistributionItemId) Then
                                                    FoodItem = thisFDI.Description
                                                End If
                                            End If
                                        End If
                                    End If
                                    sDebugStr &= "2FoodItem = " & FoodItem & "<BR>"
                                    thisUPC = mUPCs.GetUPCItem(UPC.Substring(1, UPC.Length - 1))
                                    If thisUPC IsNot Nothing Then
                                        If thisUPC.DistributionItemID > 0 Then
                                            thisFDI = mFDIs.GetFoodDistributionItem(thisUPC.DistributionItemID)
                                            If thisFDI IsNot Nothing Then
                                                If mListOfAcceptableID.Contains(thisFDI.DistributionItemId) Then
                                                    FoodItem = thisFDI.Description
                                                End If
                                            End If
                                        End If
                                    End If

                                End If
                            End If
                            ' In this pass the grid lookup only feeds the trace; nothing is
                            ' written.
                            If FoodItem <> "" Then
                                HavePassedFirstFood = True
                                sDebugStr &= "CFoodItem = " & FoodItem & "<BR>"
                                Dim Location As Integer = -1
                                sDebugStr &= "dgv.Rows.Count - 1 = " & dgv.Rows.Count - 1 & "<BR>"
                                For lnno = 0 To dgv.Rows.Count - 1
                                    Dim row As DataGridViewRow = dgv.Rows.Item(lnno)
                                    If Not row.Visible Then
                                        Continue For
                                    End If
                                    If dgv.Rows(lnno).Cells(dgvCols.Food_Name).Value = FoodItem Then
                                        sDebugStr &= "Found = " & lnno & "<BR>"
                                        Location = lnno
                                        Exit For
                                    End If

                                Next
                                If Location = -1 Then
                                    sDebugStr &= "Not Found = " & Location & "<BR>"
                                Else
                                    sDebugStr &= " Found = " & Location & "<BR>"
                                End If
                            Else
                                sDebugStr &= " Removed 2, no fooditem <BR>"
                            End If
                            sDebugStr &= " Next ----------<BR>"
                        End If
                    Next
                    ' Also thrown for an empty or all-blank file, since no line could set the
                    ' flag.
                    If Not HavePassedFirstFood Then
                        Throw New Exception("Invalid file.")
                    End If

                    ' Hidden rows and the grid's new-entry row do not count as existing data, so
                    ' an empty grid is imported without a prompt.
                    Dim AtLeastOneRowPasses As Boolean
                    AtLeastOneRowPasses = False
                    If dgv.RowCount > 0 Then
                        For Each DataRow As DataGridViewRow In dgv.Rows
                            If Not DataRow.IsNewRow And DataRow.Visible Then
                                AtLeastOneRowPasses = True
                            End If
                        Next
                    End If
                    If AtLeastOneRowPasses Then
                        ' Yes hides every existing row instead of deleting it, and because the
                        ' lookups below skip hidden rows, imported lines never merge into the old
                        ' data. No leaves with nothing changed, and the Finally blocks still clean
                        ' up and log.
                        If MsgBox("Do you want to overwrite the data in the Vendor Inventory data grid?", _
                                 MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Yes Then
                            For Each DataRow As DataGridViewRow In dgv.Rows
                                If Not DataRow.IsNewRow Then
                                    DataRow.Visible = False
                                End If
                            Next
                        Else
                            Exit Sub
                        End If
                    End If
                    ' Second pass over the lines the first pass accepted. Each line first gets a
                    ' new grid row, which is then kept, folded into an earlier row or removed,
                    ' depending on the match.
                    For Each Line In lines
                        sDebugStr &= "line = " & Line & "<BR>"
                        If Line.Trim <> "" Then
                            Fields = Line.Split(CChar(","))
                            sDebugStr &= "fields count = " & Fields.Length & "<BR>"

                            If Fields.Count <> 3 Then
                                Throw New Exception("Invalid file")
                            End If
                            sDebugStr &= "File is valid   <BR>"
                            sPrice = Fields(0).Trim
                            sDebugStr &= "sPrice = " & sPrice & "<BR>"
                            Price = CDec(Val(sPrice))
                            sDebugStr &= "Price = " & Price & "<BR>"
                            If Not sPrice.Contains(".") Then
                                sDebugStr &= "No Decimal <BR>"
                                Price = CDec(Val(Microsoft.VisualBasic.Right(sPrice, 2)) / 100)
                                sDebugStr &= "Price = " & Price & "<BR>"
                                If sPrice.Length > 2 Then
                                    sDebugStr &= "sPrice.lenght >2   <BR>"
                                    Price += Val(sPrice.Substring(0, sPrice.Length - 2))
                                    sDebugStr &= "Price = " & Price & "<BR>"
                                End If
                            End If

                            Qty = CDec(Val(Fields(1).Trim))
                            sDebugStr &= "Qty = " & Qty & "<BR>"

                            UPC = Fields(2).Trim
                            sDebugStr &= "UPC = " & UPC & "<BR>"

                            ' The row is added before resolving so that the first-audit dropdown
                            ' step has a real row index to work on.
                            Dim DataRow As New DataGridViewRow
                            Dim rowNo As Integer
                            rowNo = dgv.Rows.Add(DataRow)
                            sDebugStr &= "firstAudit = " & FirstAudit & "<BR>"
                            If FirstAudit Then
                                ' LoadADropdown_tryThis is given the new row's index,
                                ' mListOfFDIDropDownValues and the trace string; it runs only for
                                ' first audits.
                                LoadADropdown_tryThis(rowNo, mListOfFDIDropDownValues, sDebugStr)
                            End If
                            sDebugStr &= "Dropdownloaded <BR>"
                            ' The row is re-read from the grid by index so that later cell writes,
                            ' Remove and the lookup all use the row the grid holds.
                            DataRow = dgv.Rows(rowNo)

                            FoodItem = ""
                            sDebugStr &= "ByUPC = " & ByUPC & "<BR>"
                            ' Food-item resolution repeats the first pass's branches, and the
                            ' first pass alone decides whether the file is accepted, so keep the
                            ' two in step when changing either.
                            If FirstAudit Then
                                If ByUPC Then
                                    sDebugStr &= "1UPC = " & UPC & "<BR>"
                                    Dim thisUPC As New UPC
                                    thisUPC = mUPCs.GetUPCItem(UPC)
                                    If ((thisUPC IsNot Nothing) AndAlso thisUPC.IsIncludeInInventoryAudit) Or _
                                        mListOfInitialUPC.Contains(UPC) Then
                                        FoodItem = UPC
                                    End If
                                    sDebugStr &= "1FoodItem = " & FoodItem & "<BR>"
                                    thisUPC = mUPCs.GetUPCItem(UPC.Substring(1, UPC.Length - 1))

                                    If ((thisUPC IsNot Nothing) AndAlso thisUPC.IsIncludeInInventoryAudit) Or _
                                        mListOfInitialUPC.Contains(UPC.Substring(1, UPC.Length - 1)) Then
                                        FoodItem = If(thisUPC IsNot Nothing, thisUPC.UpcCd, UPC.Substring(1, UPC.Length - 1))
                                    End If
                                Else
                                    sDebugStr &= "2UPC = " & UPC & "<BR>"
                                    Dim thisUPC As New UPC
                                    Dim thisFDI As New FoodDistributionItem
                                    thisUPC = mUPCs.GetUPCItem(UPC)
                                    If thisUPC IsNot Nothing Then
                                        If thisUPC.DistributionItemID > 0 Then
                                            thisFDI = mFDIs.GetFoodDistributionItem(thisUPC.DistributionItemID)
                                            If (thisUPC.IsIncludeInInventoryAudit And (thisFDI IsNot Nothing AndAlso thisFDI.IsIncludeInInventoryAudit)) OrElse _
                                                (thisFDI IsNot Nothing AndAlso mListOfInitialID.Contains(thisFDI.DistributionItemId)) Then
                                                FoodItem = thisFDI.Description
                                            End If
                                        End If
                                    End If
                                    sDebugStr &= "2FoodItem = " & FoodItem & "<BR>"
                                    thisUPC = mUPCs.GetUPCItem(UPC.Substring(1, UPC.Length - 1))
                                    If thisUPC IsNot Nothing Then
                                        If thisUPC.DistributionItemID > 0 Then
                                            thisFDI = mFDIs.GetFoodDistributionItem(thisUPC.DistributionItemID)
                                            If (thisUPC.IsIncludeInInventoryAudit And (thisFDI IsNot Nothing AndAlso thisFDI.IsIncludeInInventoryAudit)) OrElse _
                                                (thisFDI IsNot Nothing AndAlso mListOfInitialID.Contains(thisFDI.DistributionItemId)) Then
                                                FoodItem = thisFDI.Description
                                                sDebugStr &= "2bFoodItem = " & FoodItem & "<BR>"
                                            End If
                                        End If
                                    End If
                                End If

                            Else
                                If ByUPC Then
                                    sDebugStr &= "1UPC = " & UPC & "<BR>"
                                    If mListOfAcceptableUPC IsNot Nothing AndAlso mListOfAcceptableUPC.Count > 0 Then
                                        If mListOfAcceptableUPC.Contains(UPC) Then
                                            FoodItem = UPC
                                        End If
                                    End If
                                    sDebugStr &= "1FoodItem = " & FoodItem & "<BR>"
                                    Dim thisUPC As New UPC
                                    thisUPC = mUPCs.GetUPCItem(UPC)
                                    If mListOfAcceptableUPC IsNot Nothing AndAlso mListOfAcceptableUPC.Count > 0 Then
                                        ' In this pass the shortened UPC string itself becomes the
                                        ' food item once it is in mListOfAcceptableUPC, with no
                                        ' lookup in mUPCs.
                                        If mListOfAcceptableUPC.Contains(UPC.Substring(1, UPC.Length - 1)) Then
                                            FoodItem = UPC.Substring(1, UPC.Length - 1)
                                        End If
                                    End If
                                Else
                                    sDebugStr &= "2UPC = " & UPC & "<BR>"
                                    sDebugStr &= "2FoodItem = " & FoodItem & "<BR>"
                                    Dim thisUPC = New UPC
                                    Dim thisFDI As FoodDistributionItem
                                    thisUPC = mUPCs.GetUPCItem(UPC)
                                    If thisUPC IsNot Nothing Then
                                        If thisUPC.DistributionItemID > 0 Then
                                            thisFDI = New FoodDistributionItem
                                            thisFDI = mFDIs.GetFoodDistributionItem(thisUPC.DistributionItemID)
                                            ' As in the first pass, membership of the item's ID in
                                            ' mListOfAcceptableID is the only test.
                                            If thisFDI IsNot Nothing AndAlso mListOfAcceptableID.Contains(thisFDI.DistributionItemId) Then
                                                FoodItem = thisFDI.Description
                                            End If
                                        End If
                                    End If
                                    thisUPC = mUPCs.GetUPCItem(UPC.Substring(1, UPC.Length - 1))
                                    If thisUPC IsNot Nothing Then
                                        If thisUPC.DistributionItemID > 0 Then
                                            Dim newFDI As New FoodDistributionItem
                                            newFDI = mFDIs.GetFoodDistributionItem(thisUPC.DistributionItemID)

                                            If newFDI IsNot Nothing AndAlso mListOfAcceptableID.Contains(newFDI.DistributionItemId) Then
                                                FoodItem = newFDI.Description
                                            End If
                                        End If
                                    End If
                                End If
                            End If


                            If FoodItem <> "" Then
                                sDebugStr &= "CFoodItem = " & FoodItem & "<BR>"
                                Dim Location As Integer = -1
                                sDebugStr &= "dgv.Rows.Count - 1 = " & dgv.Rows.Count - 1 & "<BR>"
                                ' By now every earlier row is either hidden or absent, so a match
                                ' can only be a row added by an earlier line of this file. The new
                                ' row is visible but has no name yet. Repeated lines for one food
                                ' item therefore merge into one row.
                                For lnno = 0 To dgv.Rows.Count - 1
                                    Dim row As DataGridViewRow = dgv.Rows.Item(lnno)
                                    If Not row.Visible Then
                                        Continue For
                                    End If
                                    If dgv.Rows(lnno).Cells(dgvCols.Food_Name).Value = FoodItem Then
                                        sDebugStr &= "Found = " & lnno & "<BR>"
                                        Location = lnno
                                        Exit For
                                    End If

                                Next
                                If Location = -1 Then
                                    sDebugStr &= "Not Found = " & Location & "<BR>"
                                    ' With no earlier row, the new row keeps this line's values.
                                    DataRow.Cells(dgvCols.Food_Name).Value = FoodItem
                                    If FirstAudit Then
                                        If ByUPC Then
                                            sDebugStr &= "mdicUPCs.count = " & mdicUPCs.Count & "<BR>"
                                            Dim tempUPC = New UPC
                                            tempUPC = mUPCs.GetUPCItem(UPC)
                                            ' UPC_Description is filled only in ByUPC mode, and
                                            ' only from the UPC as read, not from its shortened
                                            ' form.
                                            If tempUPC IsNot Nothing Then DataRow.Cells(dgvCols.UPC_Description).Value = tempUPC.UpcDescription
                                        End If
                                    Else
                                        If ByUPC Then
                                            sDebugStr &= "mdicUPCs.count = " & mdicUPCs.Count & "<BR>"
                                            Dim tempUPC = New UPC
                                            tempUPC = mUPCs.GetUPCItem(UPC)
                                            If tempUPC IsNot Nothing Then DataRow.Cells(dgvCols.UPC_Description).Value = tempUPC.UpcDescription
                                        End If
                                    End If

                                    DataRow.Cells(dgvCols.ID).Value = Nothing
                                    DataRow.Cells(dgvCols.Price).Value = Price
                                    ' A price above zero puts the quantity on the shelf and a zero
                                    ' price puts it in storage, so exactly one of the two holds
                                    ' Qty. For example, "0,5,…" gives Storage 5, Shelf 0 and Total
                                    ' 5.
                                    DataRow.Cells(dgvCols.Shelf).Value = If(Price > 0D, Qty, 0D)
                                    DataRow.Cells(dgvCols.Storage).Value = If(Price = 0D, Qty, 0D)
                                    DataRow.Cells(dgvCols.Total).Value = _
                                                DataRow.Cells(dgvCols.Storage).Value + DataRow.Cells(dgvCols.Shelf).Value
                                    sDebugStr &= "Total = " & DataRow.Cells(dgvCols.Total).Value & "<BR>"
                                Else
                                    sDebugStr &= " Found = " & Location & "<BR>"
                                    ' On a match the new row is dropped and this line is folded
                                    ' into the earlier row.
                                    dgv.Rows.Remove(DataRow)
                                    sDebugStr &= " Removed <BR>"
                                    DataRow = dgv.Rows(Location)
                                    ' A later non-zero price replaces the stored one; zero-price
                                    ' (storage) lines leave it as it is.
                                    If Price > 0D Then
                                        DataRow.Cells(dgvCols.Price).Value = Price
                                    End If
                                    ' Empty counts are set to 0 first so the += below adds to a
                                    ' number.
                                    If DataRow.Cells(dgvCols.Storage).Value = Nothing Then
                                        DataRow.Cells(dgvCols.Storage).Value = 0
                                    End If
                                    If DataRow.Cells(dgvCols.Shelf).Value = Nothing Then
                                        DataRow.Cells(dgvCols.Shelf).Value = 0
                                    End If
                                    ' For example, with an earlier row at Shelf 3 and Storage 0,
                                    ' the line "2.99,4,…" sets Price to 2.99, Shelf to 7 and Total
                                    ' to 7. A following "0,2,…" adds Storage 2, giving Total 9.
                                    If Price = 0D Then
                                        DataRow.Cells(dgvCols.Storage).Value += Qty
                                    Else
                                        DataRow.Cells(dgvCols.Shelf).Value += Qty
                                    End If
                                    DataRow.Cells(dgvCols.Total).Value = _
                                              DataRow.Cells(dgvCols.Storage).Value + DataRow.Cells(dgvCols.Shelf).Value
                                    sDebugStr &= "Total = " & DataRow.Cells(dgvCols.Total).Value & "<BR>"
                                End If
                            Else
                                ' Lines with no acceptable food item leave no row behind.
                                sDebugStr &= " Removed 2, no fooditem <BR>"
                                dgv.Rows.Remove(DataRow)

                            End If
                            sDebugStr &= " Next ----------<BR>"

                        End If
                    Next
                    sDebugStr &= "EndIF<BR>"
                End If
                sDebugStr &= "EndTryCode <BR>"

                ' For first audits a stopped mTimer is started at 100 ms once the load completes;
                ' the early exits skip this step.
                If FirstAudit AndAlso Not mTimer.Enabled Then
                    mTimer.Interval = 100
                    mTimer.Enabled = True
                End If

            Catch ex As Exception
                ' The trace travels with the exception to HandleException. Any failure, including
                ' an "Invalid file." from either pass, ends here rather than escaping the click
                ' handler.
                ex.Data.Add("DebugStr", sDebugStr)
                HandleException(ex, Me.Text)
            Finally
                ' Runs on every path, including the Exit Sub ones, so the copied file does not
                ' linger in the temp folder and the button always comes back.
                If File.Exists(TempFileName) Then File.Delete(TempFileName)
                btnImportFromDevice.Enabled = True
            End Try
        Finally
            Try
                ' Posted on every run, successful or not, under a fixed message, so each import
                ' leaves its trace in the exception log.
                Dim ex As New Exception("InvAudit Device Log")
                ex.Data.Add("DebugStr", sDebugStr)
                ServiceAgents.Instance.SystemServicesAgent.SaveExceptionLog(New WIC.Common.ExceptionLog(ex))
            Catch ex As Exception
                ' If the log service call fails, the trace and the text of that failure go to a
                ' time-stamped file in the temp folder, such as InvAuditErrorLog14-05-09.123.txt.
                ' A failure while writing it is swallowed so the handler itself never throws.
                Try
                    Dim TempFileName As String
                    TempFileName = Path.GetTempPath()
                    TempFileName = Path.Combine(TempFileName, "InvAuditErrorLog" & Format(Now, "HH-mm-ss.fff") & ".txt")
                    File.WriteAllText(TempFileName, sDebugStr & "<BR>" & ex.ToString)
                Catch ex1 As Exception

                End Try

            End Try
        End Try
    End Sub

End Class
