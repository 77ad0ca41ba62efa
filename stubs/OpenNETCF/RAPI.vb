' Stand-in for the connection to a handheld device over the desktop's device link. No device is
' ever attached here: DevicePresent is False, and Connect fails with an exception.
Namespace OpenNETCF.Desktop.Communication

    ''' <summary>
    ''' Connection to a handheld device. Files are copied only while connected.
    ''' </summary>
    Public Class RAPI
        Implements IDisposable

        Private mConnected As Boolean

        ''' <summary>True when a device is attached. Never, here.</summary>
        Public ReadOnly Property DevicePresent() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>True between a successful Connect and Disconnect.</summary>
        Public ReadOnly Property Connected() As Boolean
            Get
                Return mConnected
            End Get
        End Property

        ''' <summary>
        ''' Connects to the attached device; waitForever waits for one to be attached. With no
        ''' device it fails.
        ''' </summary>
        Public Sub Connect(Optional ByVal waitForever As Boolean = False)
            If Not DevicePresent Then Throw New InvalidOperationException("No device is connected.")
            mConnected = True
        End Sub

        ''' <summary>True when the file exists on the connected device.</summary>
        Public Function DeviceFileExists(ByVal remoteFileName As String) As Boolean
            CheckConnection()
            Return False
        End Function

        ''' <summary>Copies remoteFileName from the connected device to localFileName.</summary>
        Public Sub CopyFileFromDevice(ByVal localFileName As String, ByVal remoteFileName As String, Optional ByVal overwrite As Boolean = False)
            CheckConnection()
            Throw New IO.FileNotFoundException("The file is not on the device.", remoteFileName)
        End Sub

        ''' <summary>Ends the connection. Does nothing when not connected.</summary>
        Public Sub Disconnect()
            mConnected = False
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Disconnect()
        End Sub

        Private Sub CheckConnection()
            If Not mConnected Then Throw New InvalidOperationException("Not connected to a device.")
        End Sub

    End Class

End Namespace
