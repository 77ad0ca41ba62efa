' A plain stand-in for the signature pad control (Topaz.SigPlusNET), written for this project's
' runs and tests: there is no signature pad here. TabletConnectQuery is False, so the WIC windows
' report "Signature Device is not connected"; the tablet state and the image settings are kept as
' set; the pad holds no ink (NumberOfTabletPoints 0, no hot spot pressed); a signature string set
' with SetSigString is kept and given back, and its image is a blank white picture of the image
' size set (the pad's own ink encoding is not read).

Namespace Topaz

    Public Class SigPlusNET
        Inherits Control

        Private mTabletState As Integer
        Private mImageXSize As Integer = 2000
        Private mImageYSize As Integer = 400
        Private mSigString As String = String.Empty

        Public Sub New()
            MyBase.New()
            Me.BackColor = Color.White
        End Sub

        ''' <summary>False: no pad is attached.</summary>
        Public Function TabletConnectQuery() As Boolean
            Return False
        End Function

        Public Sub SetTabletState(ByVal state As Integer)
            mTabletState = state
        End Sub

        Public Function GetTabletState() As Integer
            Return mTabletState
        End Function

        ''' <summary>Ink points captured: none, as there is no pad.</summary>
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
        End Sub

        Public Sub ClearSigWindow(ByVal location As Integer)
        End Sub

        Public Sub SetSigWindow(ByVal coords As Integer, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
        End Sub

        Public Sub SetLCDCaptureMode(ByVal mode As Integer)
        End Sub

        Public Sub LCDSetWindow(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
        End Sub

        Public Sub LCDRefresh(ByVal mode As Integer, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
        End Sub

        Public Sub LCDSendGraphic(ByVal destination As Integer, ByVal mode As Integer, ByVal x As Integer, ByVal y As Integer, ByVal picture As Image)
        End Sub

        Public Sub LCDWriteString(ByVal destination As Integer, ByVal mode As Integer, ByVal x As Integer, ByVal y As Integer, ByVal font As Font, ByVal text As String)
        End Sub

        Public Sub KeyPadAddHotSpot(ByVal key As Integer, ByVal coords As Integer, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
        End Sub

        Public Sub KeyPadClearHotSpotList()
        End Sub

        ''' <summary>Times the hot spot was pressed: never, as there is no pad.</summary>
        Public Function KeyPadQueryHotSpot(ByVal key As Integer) As Integer
            Return 0
        End Function

    End Class

End Namespace
