' A plain stand-in for the signature pad control (Topaz.SigPlusNET), written for this project's runs and tests:
' a pad whose pen is the mouse. TabletConnectQuery is True; the tablet state and the image settings are kept as
' set; its face is the window the control sits in (the control and the controls beside it), the window's client
' area scaled to the LCD's last whole refresh. While the tablet is on, a mouse press on the face is a touch at
' that point of the LCD and counts for each key pad hot spot the code placed there (KeyPadQueryHotSpot), until
' the tablet or the hot spot list is cleared; a drag on the face (press, move, release) is a pen stroke, inked
' where it lies in the signature window set (SetSigWindow; the whole LCD when none is set) and kept in LCD
' points until the tablet is cleared (a press that never moves inks nothing), and shown on the control where
' drawn. NumberOfTabletPoints counts the points; the signature string holds the strokes as text ("x,y x,y ...",
' strokes parted by ";"), SetSigString gives them back (a string of other form is kept and given back, with no
' ink); the signature image is a white picture of the image size set with the strokes drawn in black at the pen
' width set (unset: a fortieth of the image's height), the signature window stretched over the picture, or with
' justify mode 5 the strokes zoomed to fit it and centred.

Namespace Topaz

    Public Class SigPlusNET
        Inherits Control

        Private mTabletState As Integer
        Private mImageXSize As Integer = 2000
        Private mImageYSize As Integer = 400
        Private mSigString As String = String.Empty
        Private mLcd As New Size(320, 240)
        Private mHotSpots As New Dictionary(Of Integer, Rectangle)
        Private mTouches As New Dictionary(Of Integer, Integer)
        Private mFace As New List(Of Control)
        Private mStrokes As New List(Of List(Of Point))
        Private mStroke As List(Of Point)
        Private mSigWindow As Rectangle
        Private mPenWidth As Integer
        Private mJustifyMode As Integer

        Public Sub New()
            MyBase.New()
            Me.BackColor = Color.White
            ' Mono's control leaves a Windows Forms context on a pool thread it is made on (the pad's timer), where nothing runs what is posted to it.
            If Threading.Thread.CurrentThread.IsThreadPoolThread Then Threading.SynchronizationContext.SetSynchronizationContext(Nothing)
        End Sub

        ''' <summary>True: this pad is attached.</summary>
        Public Function TabletConnectQuery() As Boolean
            Return True
        End Function

        ''' <summary>Turning the tablet on makes the control and the controls beside it the pad's face.</summary>
        Public Sub SetTabletState(ByVal state As Integer)
            mTabletState = state
            Dim face As New List(Of Control) From {Me}
            If Parent IsNot Nothing Then face.AddRange(Parent.Controls.Cast(Of Control)())
            For Each c As Control In face
                If Not mFace.Contains(c) Then
                    mFace.Add(c)
                    AddHandler c.MouseDown, AddressOf Touch
                    AddHandler c.MouseMove, AddressOf Pen
                    AddHandler c.MouseUp, AddressOf PenUp
                End If
            Next
        End Sub

        ''' <summary>The point of the LCD under a mouse event on the face, or Nothing while the tablet is off.</summary>
        Private Function OnLcd(ByVal sender As Object, ByVal e As MouseEventArgs) As Point?
            Dim c As Control = CType(sender, Control), face As Form = c.FindForm()
            If mTabletState <> 1 OrElse face Is Nothing OrElse face.ClientSize.Width = 0 OrElse face.ClientSize.Height = 0 Then Return Nothing
            Dim at As Point = face.PointToClient(c.PointToScreen(e.Location))
            Return New Point(at.X * mLcd.Width \ face.ClientSize.Width, at.Y * mLcd.Height \ face.ClientSize.Height)
        End Function

        ''' <summary>A press on the face while the tablet is on: the hot spots holding its point on the LCD are touched, and the pen is down.</summary>
        Private Sub Touch(ByVal sender As Object, ByVal e As MouseEventArgs)
            Dim p As Point? = OnLcd(sender, e)
            If p Is Nothing Then Return
            SyncLock mTouches
                For Each spot As KeyValuePair(Of Integer, Rectangle) In mHotSpots
                    If spot.Value.Contains(p.Value) Then mTouches(spot.Key) = KeyPadQueryHotSpot(spot.Key) + 1
                Next
            End SyncLock
            SyncLock mStrokes
                mStroke = New List(Of Point)
                Ink(p.Value)
            End SyncLock
        End Sub

        ''' <summary>The pen moved while down: its point is inked where it lies in the signature window (a stroke leaving it ends there).</summary>
        Private Sub Pen(ByVal sender As Object, ByVal e As MouseEventArgs)
            Dim p As Point? = OnLcd(sender, e)
            SyncLock mStrokes
                If mStroke Is Nothing OrElse p Is Nothing Then Return
                Ink(p.Value)
            End SyncLock
        End Sub

        Private Sub PenUp(ByVal sender As Object, ByVal e As MouseEventArgs)
            SyncLock mStrokes
                mStroke = Nothing
            End SyncLock
        End Sub

        ''' <summary>Adds a point to the stroke the pen draws; a stroke is ink once it holds two points.</summary>
        Private Sub Ink(ByVal p As Point)
            Dim window As Rectangle = If(mSigWindow.IsEmpty, New Rectangle(Point.Empty, mLcd), mSigWindow)
            If Not window.Contains(p) Then
                If mStroke.Count > 0 Then mStroke = New List(Of Point)
                Return
            End If
            If mStroke.Count > 0 AndAlso mStroke(mStroke.Count - 1) = p Then Return
            mStroke.Add(p)
            If mStroke.Count = 2 Then mStrokes.Add(mStroke)
            If mStroke.Count > 1 Then Invalidate()
        End Sub

        ''' <summary>The control shows the ink where it was drawn on the face.</summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim face As Form = FindForm()
            If face Is Nothing Then Return
            SyncLock mStrokes
                For Each stroke As List(Of Point) In mStrokes
                    e.Graphics.DrawLines(Pens.Black, stroke.Select(Function(p) PointToClient(face.PointToScreen(New Point(p.X * face.ClientSize.Width \ mLcd.Width, p.Y * face.ClientSize.Height \ mLcd.Height)))).ToArray())
                Next
            End SyncLock
        End Sub

        Public Function GetTabletState() As Integer
            Return mTabletState
        End Function

        ''' <summary>Ink points captured: the points of the strokes since the tablet was cleared.</summary>
        Public Function NumberOfTabletPoints() As Integer
            SyncLock mStrokes
                Return mStrokes.Sum(Function(stroke) stroke.Count)
            End SyncLock
        End Function

        Public Sub SetImageXSize(ByVal size As Integer)
            mImageXSize = size
        End Sub

        Public Sub SetImageYSize(ByVal size As Integer)
            mImageYSize = size
        End Sub

        Public Sub SetImagePenWidth(ByVal width As Integer)
            mPenWidth = width
        End Sub

        Public Sub SetImageFileFormat(ByVal format As Integer)
        End Sub

        Public Sub SetJustifyMode(ByVal mode As Integer)
            mJustifyMode = mode
        End Sub

        ''' <summary>The strokes of the string are the pad's ink; a string of other form is kept as given, with no ink.</summary>
        Public Sub SetSigString(ByVal signature As String)
            mSigString = If(signature, String.Empty)
            SyncLock mStrokes
                mStrokes.Clear()
                mStroke = Nothing
                For Each part As String In mSigString.Split(";"c)
                    Dim stroke As New List(Of Point)
                    For Each xy As String In part.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                        Dim n As String() = xy.Split(","c), x, y As Integer
                        If n.Length = 2 AndAlso Integer.TryParse(n(0), x) AndAlso Integer.TryParse(n(1), y) Then stroke.Add(New Point(x, y))
                    Next
                    If stroke.Count > 1 Then mStrokes.Add(stroke)
                Next
            End SyncLock
        End Sub

        Public Function GetSigString() As String
            SyncLock mStrokes
                If mStrokes.Count = 0 Then Return mSigString
                Return String.Join(";", mStrokes.Select(Function(stroke) String.Join(" ", stroke.Select(Function(p) p.X & "," & p.Y))))
            End SyncLock
        End Function

        ''' <summary>A white picture of the image size set with the strokes drawn on it.</summary>
        Public Function GetSigImage() As Image
            Dim picture As New Bitmap(Math.Max(1, mImageXSize), Math.Max(1, mImageYSize))
            Dim width As Integer = If(mPenWidth > 0, mPenWidth, Math.Max(1, picture.Height \ 40))
            Using g As Graphics = Graphics.FromImage(picture), pen As New Pen(Color.Black, width)
                g.Clear(Color.White)
                pen.StartCap = Drawing2D.LineCap.Round
                pen.EndCap = Drawing2D.LineCap.Round
                pen.LineJoin = Drawing2D.LineJoin.Round
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                SyncLock mStrokes
                    If mStrokes.Count = 0 Then Return picture
                    ' The signature window over the picture, or the strokes' bounds zoomed to fit it and centred.
                    Dim frame As RectangleF = If(mSigWindow.IsEmpty, New Rectangle(Point.Empty, mLcd), mSigWindow)
                    Dim sx As Single = picture.Width / frame.Width, sy As Single = picture.Height / frame.Height, ox As Single = 0, oy As Single = 0
                    If mJustifyMode = 5 Then
                        Dim all As Point() = mStrokes.SelectMany(Function(stroke) stroke).ToArray()
                        frame = RectangleF.FromLTRB(all.Min(Function(p) p.X), all.Min(Function(p) p.Y), all.Max(Function(p) p.X), all.Max(Function(p) p.Y))
                        sx = Math.Min((picture.Width - width) / Math.Max(1.0F, frame.Width), (picture.Height - width) / Math.Max(1.0F, frame.Height))
                        sy = sx
                        ox = (picture.Width - frame.Width * sx) / 2
                        oy = (picture.Height - frame.Height * sy) / 2
                    End If
                    For Each stroke As List(Of Point) In mStrokes
                        g.DrawLines(pen, stroke.Select(Function(p) New PointF(ox + (p.X - frame.X) * sx, oy + (p.Y - frame.Y) * sy)).ToArray())
                    Next
                End SyncLock
            End Using
            Return picture
        End Function

        Public Sub ClearTablet()
            mSigString = String.Empty
            SyncLock mTouches
                mTouches.Clear()
            End SyncLock
            SyncLock mStrokes
                mStrokes.Clear()
                mStroke = Nothing
            End SyncLock
            If IsHandleCreated AndAlso Not InvokeRequired Then Invalidate()
        End Sub

        Public Sub ClearSigWindow(ByVal location As Integer)
        End Sub

        ''' <summary>The LCD's area that takes ink.</summary>
        Public Sub SetSigWindow(ByVal coords As Integer, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
            mSigWindow = New Rectangle(x, y, width, height)
        End Sub

        Public Sub SetLCDCaptureMode(ByVal mode As Integer)
        End Sub

        Public Sub LCDSetWindow(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
        End Sub

        ''' <summary>A refresh from the LCD's corner gives the LCD's size.</summary>
        Public Sub LCDRefresh(ByVal mode As Integer, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
            If x = 0 AndAlso y = 0 Then mLcd = New Size(width, height)
        End Sub

        Public Sub LCDSendGraphic(ByVal destination As Integer, ByVal mode As Integer, ByVal x As Integer, ByVal y As Integer, ByVal picture As Image)
        End Sub

        Public Sub LCDWriteString(ByVal destination As Integer, ByVal mode As Integer, ByVal x As Integer, ByVal y As Integer, ByVal font As Font, ByVal text As String)
        End Sub

        Public Sub KeyPadAddHotSpot(ByVal key As Integer, ByVal coords As Integer, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
            mHotSpots(key) = New Rectangle(x, y, width, height)
        End Sub

        Public Sub KeyPadClearHotSpotList()
            SyncLock mTouches
                mHotSpots.Clear()
                mTouches.Clear()
            End SyncLock
        End Sub

        ''' <summary>Touches on the hot spot since the tablet or the list was cleared.</summary>
        Public Function KeyPadQueryHotSpot(ByVal key As Integer) As Integer
            Dim count As Integer
            SyncLock mTouches
                mTouches.TryGetValue(key, count)
            End SyncLock
            Return count
        End Function

    End Class

End Namespace
