' A plain stand-in for the signature pad control (Topaz.SigPlusNET), written for this project's
' runs and tests: a pad with no pen. TabletConnectQuery is True; the tablet state and the image
' settings are kept as set; the pad holds no ink (NumberOfTabletPoints 0); its face is the window
' the control sits in (the control and the controls beside it): while the tablet is on, a mouse
' press on the face is a touch at that point of the LCD (the window's client area scaled to the
' LCD's last whole refresh) and counts for each key pad hot spot the code placed there
' (KeyPadQueryHotSpot), until the tablet or the hot spot list is cleared; a signature string set
' with SetSigString is kept and given back, and its image is a blank white picture of the image
' size set (the pad's own ink encoding is not read).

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
                End If
            Next
        End Sub

        ''' <summary>A press on the face while the tablet is on: the hot spots holding its point on the LCD are touched.</summary>
        Private Sub Touch(ByVal sender As Object, ByVal e As MouseEventArgs)
            Dim c As Control = CType(sender, Control), face As Form = c.FindForm()
            If mTabletState <> 1 OrElse face Is Nothing OrElse face.ClientSize.Width = 0 OrElse face.ClientSize.Height = 0 Then Return
            Dim at As Point = face.PointToClient(c.PointToScreen(e.Location))
            Dim p As New Point(at.X * mLcd.Width \ face.ClientSize.Width, at.Y * mLcd.Height \ face.ClientSize.Height)
            SyncLock mTouches
                For Each spot As KeyValuePair(Of Integer, Rectangle) In mHotSpots
                    If spot.Value.Contains(p) Then mTouches(spot.Key) = KeyPadQueryHotSpot(spot.Key) + 1
                Next
            End SyncLock
        End Sub

        Public Function GetTabletState() As Integer
            Return mTabletState
        End Function

        ''' <summary>Ink points captured: none, as the pad has no pen.</summary>
        Public Function NumberOfTabletPoints() As Integer
            Return 0
        End Function

        Public Sub SetImageXSize(ByVal size As Integer)
            mImageXSize = size
        End Sub

        Public Sub SetImageYSize(ByVal size As Integer)
            mImageYSize = size
        End Sub

        Public Sub SetImagePenWidth(ByVal width As Integer)
        End Sub

        Public Sub SetImageFileFormat(ByVal format As Integer)
        End Sub

        Public Sub SetJustifyMode(ByVal mode As Integer)
        End Sub

        Public Sub SetSigString(ByVal signature As String)
            mSigString = If(signature, String.Empty)
        End Sub

        Public Function GetSigString() As String
            Return mSigString
        End Function

        ''' <summary>A white picture of the image size set.</summary>
        Public Function GetSigImage() As Image
            Dim picture As New Bitmap(Math.Max(1, mImageXSize), Math.Max(1, mImageYSize))
            Using g As Graphics = Graphics.FromImage(picture)
                g.Clear(Color.White)
            End Using
            Return picture
        End Function

        Public Sub ClearTablet()
            mSigString = String.Empty
            SyncLock mTouches
                mTouches.Clear()
            End SyncLock
        End Sub

        Public Sub ClearSigWindow(ByVal location As Integer)
        End Sub

        Public Sub SetSigWindow(ByVal coords As Integer, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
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
