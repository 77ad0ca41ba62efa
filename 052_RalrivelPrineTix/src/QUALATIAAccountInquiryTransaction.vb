' Builds the account inquiry message: SetMsgData fixes the action code, copies the profile number
' from mConInfoProfileNumber, which this class does not declare, and pads the household ID before
' XmlSerializer writes it.
Imports System.Xml.Serialization


<XmlRoot(ElementName:="ACCT_INQUIRY_MSG",Namespace:="http://jpmc.com/cnws/schemas")>
Public Class QUALATIAAccountInquiryTransaction
    Inherits QualatiaRequestBase

    Private mACTION_CODE As String
    Private mPROFILE_NUMBER As String
    Private mHOUSEHOLD_ID As String
    Private mPRIMARY_ALTERNATE_IND As String


    <XmlElement(ElementName:="ACTION_CODE")>
    Public Property ACTION_CODE As String
        Get
            Return mACTION_CODE
        End Get
        Set(ByVal value As String)
            mACTION_CODE = value
        End Set
    End Property

    <XmlElement(ElementName:="PROFILE_NUMBER")>
    Public Property PROFILE_NUMBER() As String
        Get
            Return mPROFILE_NUMBER
        End Get
        Set(value As String)
            mPROFILE_NUMBER = value
        End Set
    End Property

    ''' <summary>
    ''' The household ID is written under the RECIPIENT_NUMBER element name, not HOUSEHOLD_ID, so
    ''' renaming this attribute would change the message's element.
    ''' </summary>
    <XmlElement(ElementName:="RECIPIENT_NUMBER")>
    Public Property HOUSEHOLD_ID As String
        Get
            Return mHOUSEHOLD_ID
        End Get
        Set(ByVal value As String)
            mHOUSEHOLD_ID = value
        End Set
    End Property

    <XmlElement(ElementName:="PRIMARY_ALTERNATE_IND")>
    Public Property PRIMARY_ALTERNATE_IND As String
        Get
            Return mPRIMARY_ALTERNATE_IND
        End Get
        Set(ByVal value As String)
            mPRIMARY_ALTERNATE_IND = value
        End Set
    End Property

    ''' <summary>
    ''' Pads to 15 characters with trailing spaces, so "12345" gains ten spaces; a longer value
    ''' stays whole, and Nothing throws. Fields stay Nothing and are omitted until this runs.
    ''' </summary>
    Public Sub SetMsgData(householdID As String, primaryAltIndicator As String)
        mACTION_CODE = "06"
        mPROFILE_NUMBER = mConInfoProfileNumber
        mHOUSEHOLD_ID = householdID.PadRight(15)
        mPRIMARY_ALTERNATE_IND = primaryAltIndicator
    End Sub

End Class
