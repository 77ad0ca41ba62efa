' Carries one line of the balance reply: the quantities and pending flag for a single issuance
' number and CAT_SUBCAT value, all held as text exactly as the XML carries them.
' QUALATIAAccountBalanceResponse collects these in its ACCT_ENTRY list, and XmlSerializer builds
' one instance per ACCT_ENTRY element it reads.
Imports System.Xml.Serialization

<XmlRoot(ElementName:="ACCT_ENTRY",Namespace:="http://jpmc.com/cnws/schemas")>
Public Class QUALATIAAccountEntry
    ''' <summary>
    ''' All six fields start as String.Empty, so an entry whose XML lacks, say, PENDING_IND still
    ''' returns empty text. No numeric parsing happens here, so a quantity like "0010" keeps its
    ''' leading zeros.
    ''' </summary>
    Private mISSUANCE_NUMBER As String = String.Empty
    Private mCAT_SUBCAT As String = String.Empty
    Private mAVAIL_QUANTITY As String = String.Empty
    Private mMA_HOLD_QUANTITY As String = String.Empty
    Private mACT_HOLD_QUANTITY As String = String.Empty
    Private mPENDING_IND As String = String.Empty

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

    <XmlElement(ElementName:="MA_HOLD_QUANTITY")>
    Public Property MA_HOLD_QUANTITY() As String
        Get
            Return mMA_HOLD_QUANTITY
        End Get
        Set(value As String)
            mMA_HOLD_QUANTITY = value
        End Set
    End Property

    <XmlElement(ElementName:="ACT_HOLD_QUANTITY")>
    Public Property ACT_HOLD_QUANTITY() As String
        Get
            Return mACT_HOLD_QUANTITY
        End Get
        Set(value As String)
            mACT_HOLD_QUANTITY = value
        End Set
    End Property

    <XmlElement(ElementName:="PENDING_IND")>
    Public Property PENDING_IND() As String
        Get
            Return mPENDING_IND
        End Get
        Set(value As String)
            mPENDING_IND = value
        End Set
    End Property

    ''' <summary>
    ''' Fills all six fields in parameter order; a Nothing argument is stored as is, and that
    ''' element is then omitted if the entry is serialized.
    ''' </summary>
    Public Sub New(ByVal issuanceNumber As String, catSubcat As String, availQuantity As String,
                  maHoldQuantity As String, actHoldQuantity As String, pendingInd As String)
        mISSUANCE_NUMBER = issuanceNumber
        mCAT_SUBCAT = catSubcat
        mAVAIL_QUANTITY = availQuantity
        mMA_HOLD_QUANTITY = maHoldQuantity
        mACT_HOLD_QUANTITY = actHoldQuantity
        mPENDING_IND = pendingInd
    End Sub

    ''' <summary>
    ''' Required by XmlSerializer, which constructs each entry this way before setting its
    ''' properties; the six-argument constructor would otherwise remove the implicit one.
    ''' </summary>
    Public Sub New()

    End Sub


End Class
