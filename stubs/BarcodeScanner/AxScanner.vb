' A plain stand-in for the bar code scanner control (AxSCANNERLib.AxScanner, an OPOS scanner),
' written for this project's runs and tests: no scanner is attached here. Open reports that the
' device does not exist (OPOS_E_NOEXIST, 109), Claim and Close report that it is closed
' (OPOS_E_CLOSED, 101), the property values are kept as set, and DataEvent and ErrorEvent are
' never raised, so codes are typed in by hand.
Namespace AxSCANNERLib

    Public Class AxScanner
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private Const OPOS_E_CLOSED As Integer = 101
        Private Const OPOS_E_NOEXIST As Integer = 109

        Private mOcxState As AxHost.State
        Private mDeviceEnabled As Boolean
        Private mDecodeData As Boolean
        Private mDataEventEnabled As Boolean

        ''' <summary>Raised for each scan. Never, here.</summary>
        Public Event DataEvent As EventHandler(Of _DScannerEvents_DataEventEvent)
        ''' <summary>Raised for a scanner error. Never, here.</summary>
        Public Event ErrorEvent As EventHandler(Of _DScannerEvents_ErrorEventEvent)

        Public Property OcxState() As AxHost.State
            Get
                Return mOcxState
            End Get
            Set(ByVal Value As AxHost.State)
                mOcxState = Value
            End Set
        End Property

        Public Property DeviceEnabled() As Boolean
            Get
                Return mDeviceEnabled
            End Get
            Set(ByVal Value As Boolean)
                mDeviceEnabled = Value
            End Set
        End Property

        Public Property DecodeData() As Boolean
            Get
                Return mDecodeData
            End Get
            Set(ByVal Value As Boolean)
                mDecodeData = Value
            End Set
        End Property

        Public Property DataEventEnabled() As Boolean
            Get
                Return mDataEventEnabled
            End Get
            Set(ByVal Value As Boolean)
                mDataEventEnabled = Value
            End Set
        End Property

        ''' <summary>The data of the last scan: none, here.</summary>
        Public ReadOnly Property ScanData() As String
            Get
                Return String.Empty
            End Get
        End Property

        ''' <summary>Opens the named device: no such device is attached.</summary>
        Public Function Open(ByVal deviceName As String) As Integer
            Return OPOS_E_NOEXIST
        End Function

        Public Function Claim(ByVal timeout As Integer) As Integer
            Return OPOS_E_CLOSED
        End Function

        Public Function Close() As Integer
            Return OPOS_E_CLOSED
        End Function

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

    End Class

    Public Class _DScannerEvents_DataEventEvent
        Inherits EventArgs
    End Class

    Public Class _DScannerEvents_ErrorEventEvent
        Inherits EventArgs
    End Class

End Namespace
