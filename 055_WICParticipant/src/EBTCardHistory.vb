' Builds card history requests for the external service and loads each history entry of the reply
' into the CardHistory table of a dsEBTCardHistory dataset, translating status codes into
' descriptions. The two-argument constructor reads the current user and fills mStatusCodes from
' active EBTCardStatus reference dictionary items. The parameterless constructor leaves both
' empty, so status descriptions would come back Nothing. GetSerializedRequest sends RowInfo and
' DeserializeResponse replaces it with the reply's ROW_INFO, so consecutive request and reply
' pairs on one instance carry that value forward.
Imports WIC.Common
Imports WIC.Common.DBHelper
Imports WIC.Utilities
Imports WIC.Utilities.Mapping

Public Class EBTCardHistory
    Inherits BusinessManagerBase


#Region "Class Properties and constants"
    ''' <summary>
    ''' Action code values. Within this class only ActionCodeCardReplacementOTC is compared, in
    ''' GetCardStatusCode.
    ''' </summary>
    Public Const ActionCodeInitialCreateOTC As String = "0003"
    Public Const ActionCodeInitialCreateIVR As String = "0009"
    Public Const ActionCodeActivationIVR As String = "0100"
    Public Const ActionCodeNewPINIVR As String = "0201"
    Public Const ActionCodeNewPINSystemGenerated As String = "0202"
    Public Const ActionCodeNewPINMailer As String = "0203"
    Public Const ActionCodeChangedPINIVR As String = "0301"
    Public Const ActionCodeChangedStatusCardStatusMaint As String = "0400"
    Public Const ActionCodeChangedStatusProgrammatically As String = "0401"
    Public Const ActionCodeChangedStatusIVR As String = "0409"
    Public Const ActionCodeCardReplacementOTC As String = "0503"
    Public Const ActionCodeCardReplacementIVR As String = "0509"
    Public Const ActionCodeCardPurgedPurgeProgram As String = "9900"
    Public Const ActionCodeCardRestored As String = "9901"

    ''' <summary>
    ''' PrimaryCode is matched against CARD_PRI_ALT to fill the first CardHistory column with "True"
    ''' or "False". It is also the status key used for OTC replacement entries.
    ''' </summary>
    Public Const PrimaryCode As String = "01"
    Public Const AlternateCode As String = "04"

    Private mHistoryDataset As dsEBTCardHistory
    Private mComputerName As String = String.Empty
    Private mHouseHoldID As String = String.Empty
    Private mUserID As String = String.Empty
    ''' <summary>
    ''' Keyed by ExternalId with Description as the value. NameValueCollection joins the values of
    ''' duplicate keys with commas and returns Nothing for a missing key.
    ''' </summary>
    Private mStatusCodes As New Specialized.NameValueCollection
    ''' <summary>
    ''' Paging state sent with each request and overwritten by each reply. It is Nothing until set,
    ''' in which case GetSerializedRequest supplies a default.
    ''' </summary>
    Private mRowInfo As Ralrivel.PrineTix.QUALATIARowInfo

#End Region

#Region "Properties"
    Public Property CardHistoryDataset() As dsEBTCardHistory
        Get
            Return mHistoryDataset
        End Get
        Set(ByVal Value As dsEBTCardHistory)
            mHistoryDataset = Value
        End Set
    End Property

    Public Property HouseHoldID() As String
        Get
            Return mHouseHoldID
        End Get
        Set(ByVal value As String)
            mHouseHoldID = value
        End Set
    End Property


    Public Property UserID() As String
        Get
            Return mUserID
        End Get
        Set(ByVal Value As String)
            mUserID = Value
        End Set
    End Property

    Public Property RowInfo() As Ralrivel.PrineTix.QUALATIARowInfo
        Get
            Return Me.mRowInfo
        End Get
        Set(ByVal value As Ralrivel.PrineTix.QUALATIARowInfo)
            Me.mRowInfo = value
        End Set
    End Property

#End Region

    Public Sub New(ByVal EBTCardHistoryDataset As dsEBTCardHistory, ByVal ComputerName As String)

        MyBase.New()


        mHistoryDataset = EBTCardHistoryDataset
        mComputerName = ComputerName

        'Get the Current user
        UserID = System.Threading.Thread.CurrentPrincipal.Identity.Name.ToString()

        If UserID.Trim.Length = 0 Then UserID = "BATCHUSER"

        Dim filters As DRALENIA.BPDS.DataAccess.Filters
        Dim data As New ReferenceDictionaryItems
        Dim localReferenceData As New LocalCache.LocalReferenceData

        localReferenceData = New LocalCache.LocalReferenceData
        localReferenceData.GetData(LocalCache.LocalReferenceData.TableEnum.ReferenceDictionaryItem, _
                                    ReferenceDictionaryItemMapping.GetMappings(), _
                                    data, _
                                    Nothing, _
                False)

        filters = New DRALENIA.BPDS.DataAccess.Filters
        ' The two filters are joined with And, so only active items in the EBTCardStatus category
        ' are kept. Search returns that subset, which is cast back to the collection type.
        filters.Add(New DRALENIA.BPDS.DataAccess.Filter("Category", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "EBTCardStatus"), DRALENIA.BPDS.DataAccess.ComparerType.[And])
        filters.Add(New DRALENIA.BPDS.DataAccess.Filter("IsActive", DRALENIA.BPDS.DataAccess.OperatorType.Equal, True), DRALENIA.BPDS.DataAccess.ComparerType.[And])
        data = DirectCast(data.Search(filters), ReferenceDictionaryItems)

        For Each dictionaryItem As ReferenceDictionaryItem In data
            mStatusCodes.Add(dictionaryItem.ExternalId, dictionaryItem.Description)
        Next

    End Sub

    Public Sub New()
        'This consuructor is used for Serialization.

        MyBase.New()
    End Sub


#Region "Business Logic"

    ''' <summary>
    ''' An OTC replacement entry is always described with the primary status, whatever status it
    ''' reports. For example, an entry with action code "0503" and status "04" gets the description
    ''' stored under "01". Other entries use their own status, and an unknown code yields Nothing.
    ''' </summary>
    Private Function GetCardStatusCode(ByVal ActionCode As String, ByVal CardStatus As String) As String
        If ActionCode = ActionCodeCardReplacementOTC Then CardStatus = PrimaryCode

        Return mStatusCodes(CardStatus)

    End Function

    ''' <summary>
    ''' The HouseholdID parameter, not the property of the same name, goes into the request. The
    ''' date range runs from a fixed start to one day after now.
    ''' </summary>
    Public Function GetSerializedRequest(ByVal HouseholdID As String, ByVal Primary As String, ByVal ConnInfo As Ralrivel.PrineTix.QUALATIAConnectionInfo, ByVal clinicId As String, ByVal agencyId As String, ByVal ComputerName As String) As String


        ' Fixed start of the requested range, built from a tick count.
        Dim StartDate As New Date(633979008000000000)

        ' Seeds the paging value for the first request.
        If IsNothing(RowInfo) Then RowInfo = New Ralrivel.PrineTix.QUALATIARowInfo("0", "", "050")

        Dim qualatiaCardHistoryRequest As Ralrivel.PrineTix.QUALATIACardHistoryRequest = New Ralrivel.PrineTix.QUALATIACardHistoryRequest

        ' "3100" matches the transaction code that DeserializeResponse passes to AddError.
        qualatiaCardHistoryRequest.SetBaseData("3100", ComputerName, UserID, ConnInfo, clinicId, agencyId)

        qualatiaCardHistoryRequest.SetMsgData(RowInfo, HouseholdID, Primary, StartDate, Now.AddDays(1))

        Return qualatiaCardHistoryRequest.GetMessageText()

    End Function

    ''' <summary>
    ''' Cuts the reply down to the CARD_HISTORY_REPLY element, deserializes it, and appends one
    ''' CardHistory row per history entry. It returns an outcome holding one error when RETURN_CODE
    ''' is not "0000", and no error otherwise. The opening tag must be present, or Substring(-1)
    ''' throws.
    ''' </summary>
    Public Function DeserializeResponse(ByVal Response As String) As Ralrivel.PrineTix.QUALATIATransactionOutcome

        Dim CardHistoryResponse As Ralrivel.PrineTix.QUALATIACardHistoryResponse
        Dim outcome As New Ralrivel.PrineTix.QUALATIATransactionOutcome(New Ralrivel.PrineTix.dsQUALATIATransactionOutcome)
        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(Ralrivel.PrineTix.QUALATIACardHistoryResponse))

        Response = Response.Substring(Response.IndexOf("<CARD_HISTORY_REPLY"))
        ' Keeps the text through the closing tag; for example, with that tag at index 500 it keeps
        ' 500 + 21 = 521 characters.
        Response = Left(Response, Response.IndexOf("</CARD_HISTORY_REPLY>") + "</CARD_HISTORY_REPLY>".Length)

        Dim reader As New System.IO.StringReader(Response)
        Dim xmlreader As New System.Xml.XmlTextReader(reader)

        CardHistoryResponse = DirectCast(serializer.Deserialize(xmlreader), Ralrivel.PrineTix.QUALATIACardHistoryResponse)

        reader.Dispose()

        With CardHistoryResponse.HISTORY_ENTRIES
            Dim i As Integer
            For i = 0 To .Count - 1
                ' Row values in column order are: the primary flag as "True" or "False"; the card
                ' number with spaces inserted so 16 digits become four groups of four, which
                ' throws for numbers under 12 characters; the 8-digit year-month-day action date,
                ' given slashes after the year and month, parsed and rewritten as MM/dd/yyyy; the
                ' action code; and the status description.
                CardHistoryDataset.CardHistory.Rows.Add(New Object() _
                 {(.Item(i).CARD_PRI_ALT = PrimaryCode).ToString, _
                  CType(.Item(i).CARD_NUMBER, String).Insert(4, " ").Insert(9, " ").Insert(14, " "), _
                  CDate(CType(.Item(i).ACTION_DATE, String).Insert(4, "/").Insert(7, "/")).ToString("MM/dd/yyyy"), _
                  CType(.Item(i).ACTION_CODE, String), GetCardStatusCode(.Item(i).ACTION_CODE, .Item(i).CARD_STATUS)})

            Next
        End With

        If (CardHistoryResponse.RETURN_CODE <> "0000") Then

            outcome.LoadErrorCodes()
            outcome.AddError("3100", CardHistoryResponse.RETURN_CODE, String.Empty)

        End If

        'store this, because the QUALATIA Sample programs imply that next time this participant, or family is requested from the QUALATIA,
        ' this should be returned. Apparently, this is related to the pagination built into this message type.
        RowInfo = CardHistoryResponse.ROW_INFO

        Return outcome

    End Function

#End Region

End Class
