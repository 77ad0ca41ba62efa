Option Strict On
Option Explicit On


''' <summary>
''' Values shared by the messages exchanged with the card processor. The replace texts are
''' matched literally, braces included, so a change here must also be made wherever that text
''' appears. The timestamp format gives 16 digits, ending in hundredths of a second.
''' </summary>
Public Class QualatiaConstants
#Region "Updatable Constants"
    ''' <summary>
    ''' The text replace key word which is used as a placeholder in the SOAP messages.
    ''' </summary>
    Public Const QUALATIADeviceIDReplaceText As String = "{DeviceID}"

    ''' <summary>
    ''' The text replace key word which is used as a placeholder in the SOAP messages.
    ''' </summary>
    Public Const QUALATIATokenReplaceText As String = "{Token}"

    ''' <summary>
    ''' The Initial Return Code which will indicate success of the call
    ''' </summary>
    Public Const QUALATIAInitalResponseCD As String = "0000"

    ''' <summary>
    ''' The text replace key word which is used as a placeholder in the SOAP messages.
    ''' </summary>
    Public Const QUALATIACtlNumReplaceText As String = "{CTLNM}"

    ''' <summary>
    ''' The Messaging Envelope System Version associated to the QUALATIA communication.
    ''' </summary>
    Public Const QUALATIAMessagingSystemVersion As String = "01"

    ''' <summary>
    ''' The Message Timestamp's format used with QUALATIA for communication.
    ''' </summary>
    Public Const QUALATIATimestampFormatString As String = "yyyyMMddHHmmssff"


#End Region


End Class
