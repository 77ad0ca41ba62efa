' Shows a front and a back image and lets the user zoom and pan them: the content panel pnlMain
' moves and resizes inside the viewport panel pnlForm, and the two scroll bars mirror its offset.
' Mouse-wheel and plus/minus key zooms go through NewSize, which clamps the new size between the
' viewport and six times the viewport, keeps the zoom point fixed with GetPercentageOfCheck and
' GetOffset, applies it in ChangeSize and then resyncs the scroll bars. Dragging, arrow keys and
' scroll bars all pan by setting pnlMain.Left and Top to the negative of the horizontal and
' vertical scroll values. mGrab and mLastPoint carry drag state from MouseDown through MouseMove
' to MouseUp.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports WIC.Common


Public Class frmDisplayBenefitImage

    ''' <summary>
    ''' True only between a MouseDown and a MouseUp on pnlForm; MouseMove pans only while it is set.
    ''' </summary>
    Private mGrab As Boolean
    ''' <summary>
    ''' Last mouse position in pnlForm coordinates, updated on every move, so each drag step pans by
    ''' the distance since the previous event.
    ''' </summary>
    Private mLastPoint As New Point()

    ''' <summary>
    ''' Shows the two sides of a benefit (check) image, front above and back below.
    ''' </summary>
    Public Sub New(ByVal frontImage As Bitmap, ByVal backImage As Bitmap)
        InitializeComponent()
        pbFront.Image = frontImage
        pbBack.Image = backImage
    End Sub

#Region " Properties "


    ''' <summary>
    ''' Viewport width less the vertical scroll bar's width, whether or not that bar is currently
    ''' visible.
    ''' </summary>
    Private ReadOnly Property WindowWidth() As Integer
        Get
            Return pnlForm.Width - VScrollBar1.Width
        End Get
    End Property

    Private ReadOnly Property WindowHeight() As Integer
        Get
            Return pnlForm.Height - HScrollBar1.Height
        End Get
    End Property

#End Region


#Region "Private Methods"

    ''' <summary>
    ''' If either dimension is below the viewport, both are reset to the viewport, pnlMain is moved
    ''' to the origin at once and False is returned; callers then make pnlMain fill pnlForm and hide
    ''' the scroll bars.
    ''' </summary>
    Private Function VerifyMinSize(ByRef NewWidth As Integer, ByRef NewHeight As Integer) As Boolean

        If NewHeight < WindowHeight OrElse NewWidth < WindowWidth Then
            NewHeight = WindowHeight
            NewWidth = WindowWidth
            pnlMain.Top = 0
            pnlMain.Left = 0
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' iDir of +1 grows and -1 shrinks pnlMain by a twentieth of its current size, e.g. width 800
    ''' becomes 840 or 760; zero does nothing.
    ''' </summary>
    Private Sub NewSize(ByVal P As Point, ByVal iDir As Integer)
        If iDir = 0 Then Exit Sub

        Dim NewLeft, NewTop As Integer
        Dim NewWidth, NewHeight As Integer

        ' Captured before resizing, so the point under P can be put back at the same fraction of
        ' the larger or smaller panel.
        Dim MPercentageWidth As Double = GetPercentageOfCheck(P.X, pnlMain.Left, pnlMain.Width)
        Dim MPercentageHeight As Double = GetPercentageOfCheck(P.Y, pnlMain.Top, pnlMain.Height)

        NewWidth = CInt(pnlMain.Width + pnlMain.Width / 20 * iDir)
        NewHeight = CInt(pnlMain.Height + pnlMain.Height / 20 * iDir)
        NewLeft = pnlMain.Left
        NewTop = pnlMain.Top

        ' The maximum is applied before the minimum, and its result is not used; the minimum check
        ' then decides between snapping to fill and repositioning.
        VerifyMaxSize(NewWidth, NewHeight)

        If VerifyMinSize(NewWidth, NewHeight) = False Then
            'Initialize the rect to the entire form's client area.
            NewLeft = 0
            NewTop = 0
            VScrollBar1.Visible = False
            HScrollBar1.Visible = False
            NewHeight = pnlForm.Height
            NewWidth = pnlForm.Width
        Else
            NewLeft = GetOffset(NewLeft, WindowWidth, NewWidth, MPercentageWidth, P.X)
            NewTop = GetOffset(NewTop, WindowHeight, NewHeight, MPercentageHeight, P.Y)
        End If

        ChangeSize(NewLeft, NewTop, NewWidth, NewHeight)
        ' Each scroll range is the amount by which pnlMain overflows the viewport in that
        ' direction.
        SetScrollBarMaxAndVisibility(VScrollBar1, pnlMain.Height - WindowHeight)
        SetScrollBarMaxAndVisibility(HScrollBar1, pnlMain.Width - WindowWidth)
        SetScrollBarValue(HScrollBar1, -pnlMain.Left)
        SetScrollBarValue(VScrollBar1, -pnlMain.Top)
    End Sub

    ''' <summary>
    ''' Fraction of the panel lying left of or above the mouse, clamped to 0..1; e.g. mouse 300,
    ''' panel Left -100, width 800 gives 400 / 800 = 0.5.
    ''' </summary>
    Private Function GetPercentageOfCheck(ByVal MouseLoc As Integer, ByVal Position As Integer, ByVal Size As Integer) As Double
        Dim Value As Integer = MouseLoc - Position
        Return Math.Max(Math.Min(Value / Size, 1), 0)
    End Function

    ''' <summary>
    ''' Only when the panel is larger than the viewport does this move it, putting Percentage of the
    ''' new size under the mouse and clamping the result to FormSize - NewSize..0. Example: mouse
    ''' 300, 0.5, new size 840, viewport 600 gives 300 - 420 = -120, within -240..0. Otherwise
    ''' NewLocation is returned unchanged.
    ''' </summary>
    Private Function GetOffset(ByVal NewLocation As Integer, ByVal FormSize As Integer, ByVal NewSize As Integer, ByVal Percentage As Double, ByVal MouseLocation As Integer) As Integer

        If FormSize < NewSize Then
            Dim NewLoc As Double = (MouseLocation - (Percentage * NewSize))
            If NewLoc < 0 Then
                If NewLoc < FormSize - NewSize Then
                    NewLoc = FormSize - NewSize
                End If
            End If
            If NewLoc > 0 Then
                NewLoc = 0
            End If
            NewLocation = CInt(NewLoc)
        End If


        Return NewLocation
    End Function

    ''' <summary>
    ''' A bar is shown only when the overflow exceeds the bar's thickness. Maximum adds a twelfth as
    ''' LargeChange so the highest value a user can scroll to, Maximum - LargeChange + 1, still
    ''' covers the overflow: overflow 240 gives Maximum 260, LargeChange 20, reachable 241.
    ''' </summary>
    Private Sub SetScrollBarMaxAndVisibility(ByVal ScrollBar As ScrollBar, ByVal Value As Integer)
        Const iBuffer As Integer = 12
        If Value > Math.Min(ScrollBar.Width, ScrollBar.Height) Then
            ScrollBar.Visible = True
            ScrollBar.Maximum = CInt(Value + (Value / iBuffer))
            ScrollBar.LargeChange = CInt(Value / iBuffer)
        Else
            ScrollBar.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Out-of-range values are skipped, since assigning one to ScrollBar.Value throws.
    ''' </summary>
    Private Sub SetScrollBarValue(ByVal ScrollBar As ScrollBar, ByVal Value As Integer)
        If Value >= ScrollBar.Minimum AndAlso Value <= ScrollBar.Maximum Then
            ScrollBar.Value = Value
        End If
    End Sub


    ''' <summary>
    ''' A snapshot of pnlForm is laid over the form while pnlMain is resized and moved, so the
    ''' intermediate redraws are hidden; the overlay and bitmap are then removed and disposed. Each
    ''' property is set only when it changes.
    ''' </summary>
    Private Sub ChangeSize(ByVal NewLeft As Integer, ByVal NewTop As Integer, ByVal NewWidth As Integer, ByVal NewHeight As Integer)
        'Create a bitmap of the background of the panel
        Dim bm As New System.Drawing.Bitmap(Me.Width, Me.Height)
        pnlForm.DrawToBitmap(bm, New System.Drawing.Rectangle(0, 0, Me.Width, Me.Height))
        'Create a control to display the bitmap
        Dim oPB As New PictureBox
        oPB.Image = bm
        oPB.Height = Me.Height
        oPB.Width = Me.Width

        Me.Controls.Add(oPB)
        oPB.BringToFront()

        If pnlMain.Width <> NewWidth Then
            pnlMain.Width = NewWidth
        End If
        If pnlMain.Height <> NewHeight Then
            pnlMain.Height = NewHeight
        End If
        If pnlMain.Left <> NewLeft Then
            pnlMain.Left = NewLeft
        End If
        If pnlMain.Top <> NewTop Then
            pnlMain.Top = NewTop
        End If

        'remove the control that was overlaying the zoom/pan picture box 
        Me.Controls.Remove(oPB)
        oPB.Dispose()
        bm.Dispose()
    End Sub

    ''' <summary>
    ''' Caps both dimensions at six times the viewport, e.g. viewport 600x400 caps at 3600x2400; if
    ''' either dimension exceeds its cap, both are set to their caps.
    ''' </summary>
    Public Function VerifyMaxSize(ByRef NewWidth As Integer, ByRef NewHeight As Integer) As Boolean
        Const iMaxSize As Integer = 6

        If NewHeight > WindowHeight * iMaxSize OrElse NewWidth > WindowWidth * iMaxSize Then
            NewHeight = WindowHeight * iMaxSize
            NewWidth = WindowWidth * iMaxSize
            Return False
        End If

        Return True

    End Function

#End Region

#Region "Event Implementations"

  
    Private Sub frmDisplayBenefitImage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim r As New ResourceManager()
        Me.Icon = r.GetIcon(4137D)
    End Sub

    Private Sub frmDisplayBenefitImage_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseWheel
        Try
            Dim iDir As Integer
            Dim P As Point = e.Location
            iDir = e.Delta
            If iDir = 0 Then Exit Sub
            ' Reduces any wheel delta to +1 or -1, so each wheel event is one 5% step whatever its
            ' magnitude.
            iDir = CInt(iDir / Math.Abs(iDir))
            NewSize(P, iDir)
        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

    Private Sub frmDisplayBenefitImage_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Try
            Dim iDir As Integer
            Select Case e.KeyCode
                ' Plus and minus zoom about the centre of the viewport instead of the mouse
                ' position.
                Case Keys.Oemplus
                    iDir = 1
                Case Keys.OemMinus
                    iDir = -1
                Case Keys.Right
                    ' Steps a tenth of Maximum, capped at the highest value a user can scroll to;
                    ' the assignment raises ValueChanged, which moves pnlMain.
                    Dim newVal As Integer = CInt(HScrollBar1.Value + (HScrollBar1.Maximum / 10))
                    If newVal > HScrollBar1.Maximum - HScrollBar1.LargeChange + 1 Then
                        newVal = HScrollBar1.Maximum - HScrollBar1.LargeChange + 1
                    End If
                    HScrollBar1.Value = newVal
                Case Keys.Left
                    Dim newVal As Integer = CInt(HScrollBar1.Value - (HScrollBar1.Maximum / 10))
                    ' Left and Up stop at 0, the bars' minimum.
                    If newVal < 0 Then
                        newVal = 0
                    End If
                    HScrollBar1.Value = newVal
                Case Keys.Down
                    Dim newVal As Integer = CInt(VScrollBar1.Value + (VScrollBar1.Maximum / 10))
                    If newVal > VScrollBar1.Maximum - VScrollBar1.LargeChange + 1 Then
                        newVal = VScrollBar1.Maximum - VScrollBar1.LargeChange + 1
                    End If
                    VScrollBar1.Value = newVal
                Case Keys.Up
                    Dim newVal As Integer = CInt(VScrollBar1.Value - (VScrollBar1.Maximum / 10))
                    If newVal < 0 Then
                        newVal = 0
                    End If
                    VScrollBar1.Value = newVal
            End Select

            If iDir <> 0 Then
                NewSize(New Point(CInt(WindowWidth / 2), CInt(WindowHeight / 2)), iDir)
            End If

        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

    ''' <summary>
    ''' Hands focus back to pnlForm whenever a scroll bar takes it.
    ''' </summary>
    Private Sub HScrollBar1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBar1.GotFocus
        pnlForm.Focus()
    End Sub

    Private Sub VScrollBar1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.GotFocus
        pnlForm.Focus()
    End Sub

    Private Sub pnlForm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlForm.MouseDown
        mLastPoint.X = e.X
        mLastPoint.Y = e.Y
        mGrab = True
        Me.Cursor = Cursors.SizeAll
    End Sub

    Private Sub pnlForm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlForm.MouseMove
        Try
            If mGrab Then
                Dim x As Integer = e.X - mLastPoint.X
                Dim y As Integer = e.Y - mLastPoint.Y

                ' Clamping keeps Left between WindowWidth - Width - 1 and 0 (likewise Top), so the
                ' panel is not dragged away from the viewport's edges.
                Dim dX As Integer = pnlMain.Left + x
                Dim dY As Integer = pnlMain.Top + y

                Dim Buffer As Integer = 1

                If dX < WindowWidth - pnlMain.Width - Buffer Then
                    dX = WindowWidth - pnlMain.Width - Buffer
                End If

                If dY < WindowHeight - pnlMain.Height - Buffer Then
                    dY = WindowHeight - pnlMain.Height - Buffer
                End If

                If dX > 0 Then
                    dX = 0
                End If
                If dY > 0 Then
                    dY = 0
                End If

                pnlMain.Left = dX
                pnlMain.Top = dY

                ' Setting the scroll value raises ValueChanged, which sets the same offset again.
                SetScrollBarValue(HScrollBar1, -pnlMain.Left)
                SetScrollBarValue(VScrollBar1, -pnlMain.Top)

            End If

            ' Updated even when not grabbing, so a drag begins from the current position.
            mLastPoint.X = e.X
            mLastPoint.Y = e.Y

        Catch ex As Exception
            HandleException(ex, Text)
        End Try
    End Sub

    Private Sub pnlForm_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlForm.MouseUp
        mGrab = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Inverse of the scroll mapping: value 120 puts pnlMain at Left -120.
    ''' </summary>
    Private Sub HScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HScrollBar1.ValueChanged
        pnlMain.Left = -HScrollBar1.Value
    End Sub

    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        pnlMain.Top = -VScrollBar1.Value
    End Sub

    ''' <summary>
    ''' On a resize, only the minimum is enforced: if pnlMain is now smaller than the viewport it is
    ''' made to fill pnlForm; the maximum and the scroll ranges are not recomputed here.
    ''' </summary>
    Private Sub frmDisplayBenefitImage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Try
            Dim NewWidth, NewHeight As Integer
            Dim NewLeft, NewTop As Integer

            NewWidth = pnlMain.Width
            NewHeight = pnlMain.Height
            NewLeft = pnlMain.Left
            NewTop = pnlMain.Top


            If VerifyMinSize(NewWidth, NewHeight) = False Then
                'Initialize the rect to the entire form's client area.
                NewLeft = 0
                NewTop = 0

                VScrollBar1.Visible = False
                HScrollBar1.Visible = False

                NewHeight = pnlForm.Height
                NewWidth = pnlForm.Width
            End If

            If pnlMain.Width <> NewWidth Then
                pnlMain.Width = NewWidth
            End If
            If pnlMain.Height <> NewHeight Then
                pnlMain.Height = NewHeight
            End If
            If pnlMain.Left <> NewLeft Then
                pnlMain.Left = NewLeft
            End If
            If pnlMain.Top <> NewTop Then
                pnlMain.Top = NewTop
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

#End Region

End Class
