''' <summary>
''' Lays out caption/value label pairs inside a parent control as two columns, one pair per line.
''' Callers add items, set ParentControl and FirstControlTopPosition, then call Show.
''' PositionControls adds the labels to the parent only when the parent has no children, widens the
''' captions to the widest non-left-aligned one, and stacks the pairs downward. After each layout it
''' hooks the parent's Resize and SizeChanged so resizing lays the pairs out again. Init disposes
''' the labels and empties both the list and the parent.
''' </summary>
Public Class TextAndValueLabelHandler
  Private Class TextAndValueItem
    Public lblText As New Label
    Public lblValue As New Label
    ''' <summary>
    ''' A suppressed pair has both labels invisible and is skipped when stacking, so it takes no
    ''' vertical space.
    ''' </summary>
    Public bSuppress As Boolean = False
    Public nExtraBottomPadding As Integer = 0
  End Class

   Private mTextAndValueItems As New List(Of TextAndValueItem)
  ''' <summary>
  ''' Starts as a bare new Control, so calling Show before setting ParentControl lays the labels out
  ''' in a control that is not on any form.
  ''' </summary>
  Private mParentControl As New Control
  Private mFirstControlTopPosition As Integer = 0

  Public Property ParentControl() As Control
    Get
      Return mParentControl
    End Get
    Set(ByVal value As Control)
      ' Unhooks the old parent so its resizes stop triggering layout. The new parent is hooked
      ' only when Show or a layout runs.
      If Not (mParentControl Is Nothing) Then
        RemoveHandler mParentControl.Resize, AddressOf Me.SizeChanged
        RemoveHandler mParentControl.SizeChanged, AddressOf Me.SizeChanged
      End If
      mParentControl = value
    End Set
  End Property

  Public Property FirstControlTopPosition() As Integer
    Get
      Return mFirstControlTopPosition
    End Get
    Set(ByVal value As Integer)
      mFirstControlTopPosition = value
    End Set
  End Property

  Public Sub ClearControls()
    If Not (mParentControl Is Nothing) Then
      Dim nIndex As Integer
      ' Removes children from the end so the remaining indices stay valid. Every child of the
      ' parent is removed, not only the labels added here.
      For nIndex = mParentControl.Controls.Count - 1 To 0 Step -1
        mParentControl.Controls.RemoveAt(nIndex)
      Next
    End If
  End Sub

  Public Sub Init()
    For Each TIFOld As TextAndValueItem In mTextAndValueItems
      ' Labels are disposed before the list is cleared, because afterwards nothing references
      ' them.
      TIFOld.lblText.Dispose()
      TIFOld.lblValue.Dispose()
    Next
    mTextAndValueItems.Clear()
    ClearControls()
  End Sub

  Private Sub SizeChanged(ByVal sender As Object, ByVal e As EventArgs)
    If TypeOf sender Is Control Then
      PositionControls(CType(sender, Control))
    End If
  End Sub

  Public Sub Show()
    PositionControls(mParentControl)
  End Sub

  Private Sub PositionControls(ByVal sender As Control)
    If Not (sender Is Nothing) Then
      Try
        ' Unhooking first keeps the layout below from re-entering through its own size changes,
        ' and keeps the Finally block from adding a second copy of each handler.
        RemoveHandler sender.Resize, AddressOf Me.SizeChanged
        RemoveHandler sender.SizeChanged, AddressOf Me.SizeChanged
        sender.Visible = False
        ' Labels are added only to an empty parent. Items added after a Show without Init are
        ' therefore never placed. Otherwise every child has its size limits reset so the new
        ' widths below take effect.
        If sender.Controls.Count = 0 Then
          For Each TIFNew As TextAndValueItem In mTextAndValueItems
            sender.Controls.Add(TIFNew.lblText)
            sender.Controls.Add(TIFNew.lblValue)
          Next
        Else
          Dim ctrl As Control
          For Each ctrl In sender.Controls
            ctrl.MinimumSize = New Size(0, 0)
            ctrl.MaximumSize = New Size(0, 0)
          Next
        End If
        Dim TIF As TextAndValueItem
        Dim nTextWidth As Integer = 0
        Dim nValueWidth As Integer
        For Each TIF In mTextAndValueItems
          ' Left-aligned captions do not count toward the shared caption width. With a
          ' right-aligned caption 80 wide and a left-aligned one 120 wide, the width is 80.
          If TIF.lblText.Width > nTextWidth Then
            Select Case TIF.lblText.TextAlign
              Case ContentAlignment.BottomLeft, ContentAlignment.MiddleLeft, ContentAlignment.TopLeft
              Case Else
                nTextWidth = TIF.lblText.Width
            End Select
          End If
        Next
        ' The value column gets the parent's width minus the caption column: a 300-wide parent
        ' with an 80-wide caption column limits values to 220.
        nValueWidth = ParentControl.Width - nTextWidth
        Dim nTop As Integer = mFirstControlTopPosition
        For Each TIF In mTextAndValueItems
          If Not TIF.bSuppress Then
            Select Case TIF.lblText.TextAlign
              Case ContentAlignment.BottomLeft, ContentAlignment.MiddleLeft, ContentAlignment.TopLeft
              Case Else
                ' Giving non-left captions the common width lines up their values. A left-aligned
                ' caption keeps its own width, so its value starts right after it.
                TIF.lblText.MinimumSize = New Size(nTextWidth, 0)
            End Select
            TIF.lblText.Top = nTop
            TIF.lblText.Left = 0
            TIF.lblValue.MaximumSize = New Size(nValueWidth, 0)
            TIF.lblValue.Top = nTop
            TIF.lblValue.Left = TIF.lblText.Left + TIF.lblText.Width
            ' Each line advances by the taller of its two labels, so wrapped values or extra
            ' padding push later pairs down.
            If TIF.lblText.Height > TIF.lblValue.Height Then
              nTop += TIF.lblText.Height
            Else
              nTop += TIF.lblValue.Height
            End If
          End If
        Next
      Finally
        sender.Visible = True
        AddHandler sender.Resize, AddressOf Me.SizeChanged
        AddHandler sender.SizeChanged, AddressOf Me.SizeChanged
      End Try
    End If
  End Sub

  ''' <summary>
  ''' Builds one pair and appends it; nothing is shown until the next layout. The extra bottom
  ''' padding adds 26 pixels under both labels. The value label's 10-pixel left padding separates it
  ''' from its caption.
  ''' </summary>
  Public Sub AddTextAndValueItem(ByVal sText As String, ByVal sValue As String, Optional ByVal bSuppress As Boolean = False, Optional ByVal bExtraBottomPadding As Boolean = False, Optional ByVal eCaptionAlignment As System.Drawing.ContentAlignment = ContentAlignment.BottomRight)
    Dim TIF As New TextAndValueItem
    TIF.lblText.AutoSize = True
    TIF.lblText.TextAlign = eCaptionAlignment
    TIF.lblText.Visible = Not bSuppress
    TIF.lblText.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
    If bExtraBottomPadding Then
      TIF.lblText.Padding = New Padding(0, 0, 0, 26)
    Else
      TIF.lblText.Padding = New Padding(0)
    End If
    TIF.lblText.Text = sText
    TIF.lblValue.AutoSize = True
    TIF.lblValue.TextAlign = ContentAlignment.BottomLeft
    TIF.lblValue.Visible = Not bSuppress
    TIF.lblValue.ForeColor = Color.FromKnownColor(KnownColor.Highlight)
    If bExtraBottomPadding Then
      TIF.lblValue.Padding = New Padding(10, 0, 0, 26)
    Else
      TIF.lblValue.Padding = New Padding(10, 0, 0, 0)
    End If
    TIF.lblValue.Text = sValue
    TIF.bSuppress = bSuppress
    mTextAndValueItems.Add(TIF)
  End Sub
End Class
