''' <summary>
''' Shows a read-only list as a stack of labels inside pnlControls, one per key, with selection
''' shown only by colour. Add stores the key and text in a Hashtable and then builds the label.
''' SetSelected finds labels by their Tag and recolours them, while a counter records how many
''' selections have been set. Keys must be unique because Hashtable.Add throws on a duplicate.
''' </summary>
Public Class ctlReadonlyListbox
    Inherits System.Windows.Forms.UserControl

    Private list As New Hashtable
    Private mSelectedItemsCount As Int32 = 0

    Public Sub Add(ByVal key As String, ByVal textToDisplay As String)
        ' A duplicate key throws here, before any label is created, so the panel stays unchanged.
        list.Add(key, textToDisplay)
        AddLabel(key, textToDisplay)
    End Sub

    Public Sub SetSelected(ByVal key As String, ByVal selected As Boolean)
        Dim itemControl As New System.Windows.Forms.Control
        For Each itemControl In pnlControls.Controls
            ' Every label whose Tag equals the key is recoloured, so a repeated Tag would recolour
            ' all of its labels.
            If TypeOf itemControl Is Label And itemControl.Tag = key Then
                If selected Then
                    itemControl.BackColor = SystemColors.Highlight
                    itemControl.ForeColor = SystemColors.HighlightText
                Else
                    itemControl.BackColor = SystemColors.Window
                    itemControl.ForeColor = SystemColors.ControlText
                End If

            End If
        Next
        ' The counter moves by one per call whatever the loop matched, so it counts calls rather
        ' than highlighted labels.
        If selected Then
            mSelectedItemsCount = mSelectedItemsCount + 1
        Else
            mSelectedItemsCount = mSelectedItemsCount - 1
        End If
    End Sub

    Private Sub AddLabel(ByVal key As String, ByVal textToDisplay As String)
        Dim lbl As New System.Windows.Forms.Label
        With lbl
            .AutoSize = True
            .BackColor = SystemColors.Window
            .BorderStyle = System.Windows.Forms.BorderStyle.None
            .Height = 20
            .Text = textToDisplay
            .TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            .Tag = key
            .Name = "lbl" & key
            .TabStop = True
        End With
        ' Top is the current child count times the label height. With two children already present
        ' and a height of 20, the new label sits at Top 40.
        lbl.Top = pnlControls.Controls.Count * lbl.Height
        pnlControls.Controls.Add(lbl)
        ' Index 0 puts the new label at the front of the z-order.
        pnlControls.Controls.SetChildIndex(lbl, 0)
    End Sub

    Public ReadOnly Property SelectedItemsCount() As Int32
        Get
            Return mSelectedItemsCount
        End Get
    End Property
End Class
