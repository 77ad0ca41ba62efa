' Builds the outgoing balance request by adding one ROW_INFO block and four text fields to
' whatever QualatiaRequestBase supplies, and gives XmlSerializer the element names it writes under
' the WIC_ACCT_BAL_REQUEST root. A caller fills the fields through the properties or in one step
' through SetMsgData, then serializes the object; nothing here checks or formats the values.
Imports System.Xml.Serialization


<XmlRoot(ElementName:="WIC_ACCT_BAL_REQUEST",Namespace:="http://jpmc.com/cnws/schemas")>
Public Class QUALATIAAccountBalanceRequest
    Inherits QualatiaRequestBase

    ''' <summary>
    ''' Starts as Nothing, so XmlSerializer leaves ROW_INFO out of the output until a row is
    ''' assigned; the string fields start empty and are written as empty elements instead.
    ''' </summary>
    Private mROWINFO As QUALATIARowInfo
    Private mRECIPIENT_NUMBER As String = String.Empty
    Private mISSUANCE_NUMBER As String = String.Empty
    Private mCAT_SUBCAT As String = String.Empty
    Private mAVAIL_QUANTITY As String = String.Empty

    <XmlElement(ElementName:="ROW_INFO")>
    Public Property ROW_INFO() As QUALATIARowInfo
        Get
            Return mROWINFO
        End Get
        Set(value As QUALATIARowInfo)
            mROWINFO = value
        End Set
    End Property

    <XmlElement(ElementName:="RECIPIENT_NUMBER")>
    Public Property RECIPIENT_NUMBER() As String
        Get
            Return mRECIPIENT_NUMBER
        End Get
        Set(value As String)
            mRECIPIENT_NUMBER = value
        End Set
    End Property

    <XmlElement(ElementName:="ISSUANCE_NUMBER")>
    Public Property ISSUANCE_NUMBER() As String
        Get
            Return mISSUANCE_NUMBER
        End Get
        Set(value As String)
            mISSUANCE_NUMBER = value
        End Set
    End Property

    <XmlElement(ElementName:="CAT_SUBCAT")>
    Public Property CAT_SUBCAT() As String
        Get
            Return mCAT_SUBCAT
        End Get
        Set(value As String)
            mCAT_SUBCAT = value
        End Set
    End Property

    <XmlElement(ElementName:="AVAIL_QUANTITY")>
    Public Property AVAIL_QUANTITY() As String
        Get
            Return mAVAIL_QUANTITY
        End Get
        Set(value As String)
            mAVAIL_QUANTITY = value
        End Set
    End Property

    ''' <summary>
    ''' Overwrites all five fields at once; a Nothing argument replaces the empty-string default, so
    ''' that element is then left out of the serialized message.
    ''' </summary>
    Public Sub SetMsgData(rowInfo As QUALATIARowInfo,
                          recipientNumber As String,
                          issuanceNumber As String,
                          catSubcat As String,
                          availQuantity As String)

        mROWINFO = rowInfo
        mRECIPIENT_NUMBER = recipientNumber
        mISSUANCE_NUMBER = issuanceNumber
        mCAT_SUBCAT = catSubcat
        mAVAIL_QUANTITY = availQuantity

    End Sub

End Class
