' Holds one account setup or update message as string fields and turns it into XML through
' XmlSerializer, which reads the public properties and the element names set on them. A caller
' fills the message through one of the two SetMsgData overloads. The long form takes the holder's
' name, address, phone, birth date, card and clinic, and the short form writes blank or zero
' filler for most of those. Both turn the action enum into a two-character code and pad most
' values to fixed widths. Both also read mConInfoProfileNumber and mAGENCY_ID, which this class
' does not declare, so those must hold their values before SetMsgData runs.
Imports System.Xml.Serialization
Imports WIC.Common.Utilities

''' <summary>
''' XmlSerializer writes the root as ACCT_SETUP_MSG. The property elements below set no namespace of
''' their own, so they fall in this one.
''' </summary>
<XmlRoot(ElementName:="ACCT_SETUP_MSG",Namespace:="http://jpmc.com/cnws/schemas")>
Public Class QUALATIAAccountSetupTransaction
    Inherits QualatiaRequestBase

    ''' <summary>
    ''' These fields start at String.Empty rather than Nothing, so each is written as an empty
    ''' element even if no caller ever sets it.
    ''' </summary>
    Private mACTION_CODE As String = String.Empty
    Private mPROFILE_NUMBER As String = String.Empty
    Private mHOUSEHOLD_ID As String = String.Empty
    Private mPRIMARY_ALTERNATE_IND As String = String.Empty
    Private mCARDHOLDER_ACCESS As String = String.Empty
    Private mPHONE_NUMBER As String = String.Empty
    Private mFIRST_NAME As String = String.Empty
    Private mMIDDLE_INITIAL As String = String.Empty
    Private mLAST_NAME As String = String.Empty
    Private mOPTIONAL_NAME As String = String.Empty
    Private mADDRESS_1 As String = String.Empty
    Private mADDRESS_2 As String = String.Empty
    Private mCITY As String = String.Empty
    Private mSTATE As String = String.Empty
    Private mZIP As String = String.Empty
    Private mDOB As String = String.Empty
    Private mLANGUAGE_IND As String = String.Empty
    Private mRESERVED_FOR_STATE As String = String.Empty
    Private mSSN As String = String.Empty
    Private mNIT As String = String.Empty
    Private mCARD_NUMBER As String = String.Empty
    Private mSPECIAL_CASE_HANDLING As String = String.Empty
    Private mREGION As String = String.Empty
    Private mCOUNTY As String = String.Empty
    Private mCard_Status As String = String.Empty
    ''' <summary>
    ''' Each instance builds its own connection info around a new dsQUALATIAConnectionInfo when it
    ''' is constructed. XmlSerializer writes only public members, so this private field never
    ''' appears in the XML.
    ''' </summary>
    Private mConnectionInfo As QUALATIAConnectionInfo = New QUALATIAConnectionInfo(New dsQUALATIAConnectionInfo())
    ''' <summary>
    ''' These two fields have no initializer, so they are Nothing and left out of the XML until
    ''' SetMsgData sets them.
    ''' </summary>
    Private mRECIPIENT_CLINIC_ID As String
    Private mACCOUNT_TYPE As String

    ''' <summary>
    ''' Each property in this class reads and writes its m-prefixed field directly. The XmlElement
    ''' name, not the property name, decides the tag.
    ''' </summary>
    <XmlElement(ElementName:="ACTION_CODE")>
    Public Property ACTION_CODE() As String
        Get
            Return mACTION_CODE
        End Get
        Set(value As String)
            mACTION_CODE = value
        End Set
    End Property

    ''' <summary>
    ''' Both SetMsgData forms overwrite this with mConInfoProfileNumber, so a value set here
    ''' directly lasts only until the next SetMsgData call.
    ''' </summary>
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
    ''' Serialized as RECIPIENT_NUMBER, the processor's element name for the household ID.
    ''' </summary>
    <XmlElement(ElementName:="RECIPIENT_NUMBER")>
    Public Property HOUSEHOLD_ID() As String
        Get
            Return mHOUSEHOLD_ID
        End Get
        Set(value As String)
            mHOUSEHOLD_ID = value
        End Set
    End Property


    <XmlElement(ElementName:="PRIMARY_ALTERNATE_IND")>
    Public Property PRIMARY_ALTERNATE_IND() As String
        Get
            Return mPRIMARY_ALTERNATE_IND
        End Get
        Set(value As String)
            mPRIMARY_ALTERNATE_IND = value
        End Set
    End Property

    <XmlElement(ElementName:="CARDHOLDER_ACCESS")>
    Public Property CARDHOLDER_ACCESS() As String
        Get
            Return mCARDHOLDER_ACCESS
        End Get
        Set(value As String)
            mCARDHOLDER_ACCESS = value
        End Set
    End Property

    <XmlElement(ElementName:="PHONE_NUMBER")>
    Public Property PHONE_NUMBER() As String
        Get
            Return mPHONE_NUMBER
        End Get
        Set(value As String)
            mPHONE_NUMBER = value
        End Set
    End Property

    <XmlElement(ElementName:="FIRST_NAME")>
    Public Property FIRST_NAME() As String
        Get
            Return mFIRST_NAME
        End Get
        Set(value As String)
            mFIRST_NAME = value
        End Set
    End Property

    <XmlElement(ElementName:="MIDDLE_INITIAL")>
    Public Property MIDDLE_INITIAL() As String
        Get
            Return mMIDDLE_INITIAL
        End Get
        Set(value As String)
            mMIDDLE_INITIAL = value
        End Set
    End Property

    <XmlElement(ElementName:="LAST_NAME")>
    Public Property LAST_NAME() As String
        Get
            Return mLAST_NAME
        End Get
        Set(value As String)
            mLAST_NAME = value
        End Set
    End Property

    <XmlElement(ElementName:="OPTIONAL_NAME")>
    Public Property OPTIONAL_NAME() As String
        Get
            Return mOPTIONAL_NAME
        End Get
        Set(value As String)
            mOPTIONAL_NAME = value
        End Set
    End Property

    <XmlElement(ElementName:="ADDRESS_1")>
    Public Property ADDRESS_1() As String
        Get
            Return mADDRESS_1
        End Get
        Set(value As String)
            mADDRESS_1 = value
        End Set
    End Property

    <XmlElement(ElementName:="ADDRESS_2")>
    Public Property ADDRESS_2() As String
        Get
            Return mADDRESS_2
        End Get
        Set(value As String)
            mADDRESS_2 = value
        End Set
    End Property

    ''' <summary>
    ''' The short SetMsgData form reads CITY, STATE and ZIP back through their properties and pads
    ''' them. A value set here before that call is therefore what gets sent.
    ''' </summary>
    <XmlElement(ElementName:="CITY")>
    Public Property CITY() As String
        Get
            Return mCITY
        End Get
        Set(value As String)
            mCITY = value
        End Set
    End Property

    <XmlElement(ElementName:="STATE")>
    Public Property STATE() As String
        Get
            Return mSTATE
        End Get
        Set(value As String)
            mSTATE = value
        End Set
    End Property

    <XmlElement(ElementName:="ZIP")>
    Public Property ZIP() As String
        Get
            Return mZIP
        End Get
        Set(value As String)
            mZIP = value
        End Set
    End Property

    <XmlElement(ElementName:="DOB")>
    Public Property DOB() As String
        Get
            Return mDOB
        End Get
        Set(value As String)
            mDOB = value
        End Set
    End Property

    <XmlElement(ElementName:="LANGUAGE_IND")>
    Public Property LANGUAGE_IND() As String
        Get
            Return mLANGUAGE_IND
        End Get
        Set(value As String)
            mLANGUAGE_IND = value
        End Set
    End Property

    <XmlElement(ElementName:="RESERVED_FOR_STATE")>
    Public Property RESERVED_FOR_STATE() As String
        Get
            Return mRESERVED_FOR_STATE
        End Get
        Set(value As String)
            mRESERVED_FOR_STATE = value
        End Set
    End Property

    ''' <summary>
    ''' Both SetMsgData forms overwrite this with nine zeros.
    ''' </summary>
    <XmlElement(ElementName:="SSN")>
    Public Property SSN() As String
        Get
            Return mSSN
        End Get
        Set(value As String)
            mSSN = value
        End Set
    End Property

    ''' <summary>
    ''' Both SetMsgData forms fill this from mAGENCY_ID.
    ''' </summary>
    <XmlElement(ElementName:="NIT")>
    Public Property NIT() As String
        Get
            Return mNIT
        End Get
        Set(value As String)
            mNIT = value
        End Set
    End Property

    <XmlElement(ElementName:="CARD_NUMBER")>
    Public Property CARD_NUMBER() As String
        Get
            Return mCARD_NUMBER
        End Get
        Set(value As String)
            mCARD_NUMBER = value
        End Set
    End Property

    <XmlElement(ElementName:="SPECIAL_CASE_HANDLING")>
    Public Property SPECIAL_CASE_HANDLING() As String
        Get
            Return mSPECIAL_CASE_HANDLING
        End Get
        Set(value As String)
            mSPECIAL_CASE_HANDLING = value
        End Set
    End Property

    <XmlElement(ElementName:="REGION")>
    Public Property REGION() As String
        Get
            Return mREGION
        End Get
        Set(value As String)
            mREGION = value
        End Set
    End Property

    <XmlElement(ElementName:="COUNTY")>
    Public Property COUNTY() As String
        Get
            Return mCOUNTY
        End Get
        Set(value As String)
            mCOUNTY = value
        End Set
    End Property

    ''' <summary>
    ''' The element is named CARD_STATUS while its field is mCard_Status. Both SetMsgData forms set
    ''' it to an empty string, so it is written as an empty element.
    ''' </summary>
    <XmlElement(ElementName:="CARD_STATUS")>
    Public Property CARD_STATUS() As String
        Get
            Return mCard_Status
        End Get
        Set(value As String)
            mCard_Status = value
        End Set
    End Property

    <XmlElement(ElementName:="RECIPIENT_CLINIC_ID")>
    Public Property RECIPIENT_CLINIC_ID As String
        Get
            Return mRECIPIENT_CLINIC_ID
        End Get
        Set(ByVal value As String)
            mRECIPIENT_CLINIC_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Both SetMsgData forms set this to "O" or "H". After either call it is no longer Nothing, so
    ''' it always appears in the XML.
    ''' </summary>
    <XmlElement(ElementName:="ACCOUNT_TYPE")>
    Public Property ACCOUNT_TYPE As String
        Get
            Return mACCOUNT_TYPE
        End Get
        Set(ByVal value As String)
            mACCOUNT_TYPE = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the full setup or update message. Every string argument must not be Nothing, since
    ''' each is padded or cut. isComplianceBuy selects the account type.
    ''' </summary>
    Public Overloads Sub SetMsgData(ByVal accountActionCode As EBTHouseholdAccountActionCode,
                           ByVal householdID As String,
                           ByVal primaryAltIndicator As String,
                           ByVal cardholderAccess As String,
                           ByVal phoneNumber As String,
                           ByVal firstName As String,
                           ByVal middleInitial As String,
                           ByVal lastName As String,
                           ByVal MailAddress1 As String,
                           ByVal MailAddress2 As String,
                           ByVal city As String,
                           ByVal state As String,
                           ByVal zip As String,
                           ByVal dateOfBirth As Date,
                           ByVal languageIndicator As String,
                           ByVal clinicID As String,
                           ByVal cardNumber As String,
                           ByVal isComplianceBuy As Boolean,
                           ByVal isPinReset As Boolean)
        ' A PIN reset always sends "16" and blank cardholder access, whatever accountActionCode
        ' says.
        If (isPinReset) Then
            mACTION_CODE = "16"
            mCARDHOLDER_ACCESS = ""
        Else
            ' There is no Case Else, so any other action code leaves mACTION_CODE at its prior
            ' value, which is String.Empty on a new object.
            Select Case accountActionCode
                ' Each listed enum member maps to a fixed two-character code. The short overload
                ' repeats this same table, so a new code has to be added in both places.
                Case EBTHouseholdAccountActionCode.CloseHousehold
                    mACTION_CODE = "01"
                Case EBTHouseholdAccountActionCode.HouseholdActiveCertificationCloseCard
                    mACTION_CODE = "05"
                Case EBTHouseholdAccountActionCode.UpdateHousehold
                    mACTION_CODE = "06"
                Case EBTHouseholdAccountActionCode.UpdateHouseholdWithNewCard
                    mACTION_CODE = "10"
                Case EBTHouseholdAccountActionCode.UpdateHouseholdWithNewParticipant
                    mACTION_CODE = "11"
            End Select
            ' Only this branch copies cardholderAccess, and it keeps the value as given, with no
            ' padding.
            mCARDHOLDER_ACCESS = cardholderAccess
        End If

        ' Copies mConInfoProfileNumber as it stands when this method runs.
        mPROFILE_NUMBER = mConInfoProfileNumber
        ' Padded to the 15-character household field, e.g. "12345" plus ten spaces.
        mHOUSEHOLD_ID = householdID.PadRight(15)
        ' The primary/alternate indicator is stored as given, neither padded nor cut, so its width
        ' depends on the caller.
        mPRIMARY_ALTERNATE_IND = primaryAltIndicator
        ' Left-fills with zeros to 10 digits, e.g. "5551234" becomes "0005551234".
        mPHONE_NUMBER = phoneNumber.ToString.PadLeft(10, "0"c)
        ' PadRight only pads. A first name over 20 characters or a last name over 30 is sent at
        ' full length. A Nothing argument throws here.
        mFIRST_NAME = firstName.PadRight(20)
        ' An empty middle initial becomes one space. A longer value is kept whole.
        mMIDDLE_INITIAL = middleInitial.PadRight(1)
        mLAST_NAME = lastName.PadRight(30)
        ' Thirty spaces. Both overloads send OPTIONAL_NAME blank.
        mOPTIONAL_NAME = "                              "
        ' Address lines are cut to 30 characters and then padded, so each is exactly 30 long. A
        ' 42-character address loses its last 12.
        mADDRESS_1 = MailAddress1.Substring(0, Math.Min(MailAddress1.Length, 30)).PadRight(30)
        ' The second address line follows the same cut-then-pad rule, so an empty line becomes 30
        ' spaces.
        mADDRESS_2 = MailAddress2.Substring(0, Math.Min(MailAddress2.Length, 30)).PadRight(30)
        ' City and state are padded to 25 and 2 characters but never cut, unlike the address lines
        ' above.
        mCITY = city.PadRight(25)
        mSTATE = state.PadRight(2)
        ' Right-fills with zeros to 9 characters, e.g. "12345" becomes "123450000".
        mZIP = zip.ToString.PadRight(9, "0"c)
        ' Date.MinValue marks an unknown birth date and is sent as eight zeros. Otherwise, for
        ' example, 7 March 1990 becomes "19900307".
        If (dateOfBirth = Date.MinValue) Then
            mDOB = "00000000"
        Else
            mDOB = dateOfBirth.ToString("yyyyMMdd")
        End If

        ' The next three fields are fixed filler, the same values the short overload writes: an
        ' empty language indicator, 25 spaces reserved for state, and nine zeros for SSN.
        mLANGUAGE_IND = ""
        mRESERVED_FOR_STATE = "                         "
        mSSN = "000000000"
        ' NIT takes mAGENCY_ID as it stands at this call.
        mNIT = mAGENCY_ID
        ' The card number is padded to 19 characters and the clinic ID below to 5. Longer values
        ' pass through unchanged.
        mCARD_NUMBER = cardNumber.PadRight(19)
        ' Special case handling is always "0", and region and county are five spaces each,
        ' whatever arguments are passed.
        mSPECIAL_CASE_HANDLING = "0"
        mREGION = "     "
        mCOUNTY = "     "
        mRECIPIENT_CLINIC_ID = clinicID.PadRight(5)
        ' Card status is set to an empty string rather than Nothing, so it is still written as an
        ' empty CARD_STATUS element.
        mCard_Status = ""
        ' "O" for a compliance buy, "H" otherwise.
        mACCOUNT_TYPE = If(isComplianceBuy, "O", "H")
    End Sub

    ''' <summary>
    ''' Short form for close and update actions. It sends only the action, household and indicator,
    ''' with blank or zero filler for names, address, phone, birth date and card number.
    ''' </summary>
    Public Overloads Sub SetMsgData(ByVal accountActionCode As EBTHouseholdAccountActionCode,
                       ByVal householdID As String,
                       ByVal primaryAltIndicator As String, Optional ByVal isComplianceBuy As Boolean = False)
        ' An action code not listed here leaves mACTION_CODE as it was. On a reused object that
        ' may be the code from an earlier SetMsgData call. This form has no PIN reset path, so
        ' "16" is never set here.
        Select Case accountActionCode
            Case EBTHouseholdAccountActionCode.CloseHousehold
                mACTION_CODE = "01"
            Case EBTHouseholdAccountActionCode.HouseholdActiveCertificationCloseCard
                mACTION_CODE = "05"
            Case EBTHouseholdAccountActionCode.UpdateHousehold
                mACTION_CODE = "06"
            Case EBTHouseholdAccountActionCode.UpdateHouseholdWithNewCard
                mACTION_CODE = "10"
            Case EBTHouseholdAccountActionCode.UpdateHouseholdWithNewParticipant
                mACTION_CODE = "11"
        End Select

        mPROFILE_NUMBER = mConInfoProfileNumber
        mHOUSEHOLD_ID = householdID.PadRight(15)
        ' As in the long form, the indicator is stored without padding.
        mPRIMARY_ALTERNATE_IND = primaryAltIndicator
        mCARDHOLDER_ACCESS = ""
        ' Left-padding an empty string with zeros gives the ten-zero phone filler.
        mPHONE_NUMBER = "".ToString.PadLeft(10, "0"c)
        mFIRST_NAME = "".PadRight(20)
        mMIDDLE_INITIAL = "".PadRight(1)
        mLAST_NAME = "".PadRight(30)
        mOPTIONAL_NAME = "                              "
        mADDRESS_1 = "".PadRight(30)
        mADDRESS_2 = "".PadRight(30)
        ' CITY, STATE and ZIP here are the class's own properties, not arguments, so their current
        ' values are padded again. On a new object, city becomes 25 spaces, state 2 spaces and ZIP
        ' "000000000". A value that an earlier long-form call padded keeps its length, for example
        ' "123450000". If one of them was set to Nothing through its property, the call throws
        ' here.
        mCITY = CITY.PadRight(25)
        mSTATE = STATE.PadRight(2)
        mZIP = ZIP.ToString.PadRight(9, "0"c)
        ' The birth date is sent as eight zeros, the same value the long form writes for
        ' Date.MinValue.
        mDOB = "00000000"
        mLANGUAGE_IND = ""
        mRESERVED_FOR_STATE = "                         "
        mSSN = "000000000"
        mNIT = mAGENCY_ID
        ' The card number is sent as 19 spaces, so this message carries no card.
        mCARD_NUMBER = "".PadRight(19)
        mSPECIAL_CASE_HANDLING = "0"
        mREGION = "     "
        mCOUNTY = "     "
        ' This is five spaces rather than Nothing, so after this call RECIPIENT_CLINIC_ID appears
        ' in the XML.
        mRECIPIENT_CLINIC_ID = "".PadRight(5)
        mCard_Status = ""
        ' isComplianceBuy is optional and False when omitted, so callers that leave it out get
        ' "H".
        mACCOUNT_TYPE = If(isComplianceBuy, "O", "H")
    End Sub

End Class
