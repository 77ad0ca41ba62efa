' Holds a household's EBT account records in a typed dataset, one row per role keyed by
' PrimaryAltIndicator (primary and alternate), and turns them into and out of QUALATIA account
' messages. Rows arrive through LoadFromSpirit, AddDemographicInfo or a parsed QUALATIA response.
' The update, card and access methods then edit a row and set its NewAccount, NewCard or
' AccountChanged flag. Because row adds call AcceptChanges, ChangesToSave and HasAccountChanges
' find pending work by reading those flags, not DataRow state. The GetSerialized methods build
' outgoing messages, MarkAccountChangesAsSaved clears the flags afterwards, and the message and
' SQL methods close the shared DBHelper connection when no transaction is open.
Imports DRALENIA.BPDS
Imports System.Text
Imports System.IO
Imports System.Xml
Imports DRALENIA.BPDS.BusinessObjectException
Imports System.Xml.Serialization
Imports WIC.Common.Utilities
Imports Ralrivel.PrineTix

''' <summary>
''' Relies on the BrokenRules collection inherited from BusinessManagerBase, which
''' ThrowNotFoundException fills before throwing; every row lookup goes through the dataset held in
''' ds.
''' </summary>
Public Class EBTHouseholdAccount
  Inherits WIC.Common.BusinessManagerBase

#Region " Constants "

  ''' <summary>
  ''' Values of the PrimaryAltIndicator key that tell the two account rows apart; GetPriAltIndicator
  ''' maps action codes onto them, and SavePrimaryAlternateCardholderIDs uses the same primary value
  ''' written as a literal.
  ''' </summary>
  Private Const mPrimaryIndicator As String = "01"
  Private Const mAlternateIndicator As String = "04"
  Private Const AccountInformationIndicator As String = "06"
  ''' <summary>
  ''' CardholderAccess codes. HouseholdAccountStatusActive treats any value other than
  ''' DisableAccountAccessIndicator as active, including a blank one, and CardDisabled compares
  ''' against the same disable value written as a literal.
  ''' </summary>
  Private Const AllowAccountAccessIndicator As String = "4"
  Private Const DisableAccountAccessIndicator As String = "5"
  ''' <summary>
  ''' Card status a QUALATIA response must carry for its card number to be kept; with any other
  ''' status, DeserializeQUALATIAAccountSetupResponse stores a blank card number.
  ''' </summary>
  Private Const QUALATIAValidCardStatus As String = "01"

#End Region

#Region " Class Level Variables "

  ''' <summary>
  ''' The account dataset this object reads and edits in place; the caller passes it in and can swap
  ''' it through the DataSet property.
  ''' </summary>
  Private ds As dsEBTHouseholdAccount
  ''' <summary>
  ''' Set by each GetSerialized method from DBHelper.User, falling back to BATCHUSER, and exposed
  ''' through UserID; it stays empty until one of those methods runs.
  ''' </summary>
  Private mUserID As String
  ''' <summary>
  ''' Stamped onto every row this object creates or edits, and sent in the query and status
  ''' messages.
  ''' </summary>
  Private mComputerName As String = String.Empty

#End Region

#Region " Attributes "

  Public Property DataSet() As dsEBTHouseholdAccount
    Get
      Return ds
    End Get
    Set(ByVal Value As dsEBTHouseholdAccount)
      ds = Value
    End Set
  End Property

  Public ReadOnly Property UserID() As String
    Get
      Return mUserID
    End Get
  End Property

  Public ReadOnly Property PrimaryIndicator() As String
    Get
      Return mPrimaryIndicator
    End Get
  End Property

  Public ReadOnly Property AlternateIndicator() As String
    Get
      Return mAlternateIndicator
    End Get
  End Property

#End Region

#Region " Constructors "

  'Constructor.
  'Set a reference to the EBTHouseholdAccount dataset.
  Public Sub New(ByVal EBTHouseholdAccountDataSet As dsEBTHouseholdAccount, ByVal computerName As String)
    ' The dataset reference is stored rather than copied, so rows added or changed here land in
    ' the caller's dataset instance.
    ds = EBTHouseholdAccountDataSet
    mComputerName = computerName
  End Sub

#End Region

#Region " Methods "

  '----------------------
  ' Update Information - Primary or Alternate Account
  '----------------------
  Public Sub AddDemographicInfo(ByVal householdID As String, _
                                ByVal HouseholdAccountType As EBTHouseholdAccountActionCode, _
                                ByVal phoneNumber As String, _
                                ByVal firstName As String, _
                                ByVal middleInitial As String, _
                                ByVal lastName As String, _
                                ByVal MailAddress1 As String, _
                                ByVal MailAddress2 As String, _
                                ByVal city As String, _
                                ByVal state As String, _
                                ByVal zip As String, _
                                ByVal dateOfBirth As Date, _
                                ByVal clinic As String, _
                                ByVal languageIndicator As Char)

    ' Looks up the row for the requested role. With no row yet, a new one is built and marked
    ' NewAccount; otherwise the existing row is overwritten field by field.
    Dim eBTAccountRow As dsEBTHouseholdAccount.EBTAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(GetPriAltIndicator(HouseholdAccountType))

    If eBTAccountRow Is Nothing Then
      ' Passes newAccount True and an empty card number, so the new row counts as pending work in
      ' ChangesToSave even though AddEBTAccountRow accepts the dataset changes.
      AddEBTAccountRow(householdID, HouseholdAccountType, phoneNumber, firstName, middleInitial, lastName, _
             MailAddress1, MailAddress2, city, state, zip, dateOfBirth, clinic, languageIndicator, True, "")
    Else

      ' A blank phone stores 0 in the numeric phone column rather than an empty string;
      ' CheckForQUALATIAChanges treats a stored 0 and a phone with no digits as equal.
      If phoneNumber.Trim.Length > 0 Then
        eBTAccountRow.PhoneNumber = phoneNumber
      Else
        eBTAccountRow.PhoneNumber = 0
      End If

      eBTAccountRow.FirstName = firstName
      eBTAccountRow.MiddleInitial = middleInitial
      eBTAccountRow.LastName = lastName

      eBTAccountRow.MailAddress1 = MailAddress1
      eBTAccountRow.MailAddress2 = MailAddress2
      eBTAccountRow.City = city
      eBTAccountRow.State = state
      ' A blank zip is stored as the text 0, the same way UpdateDemographics, LoadFromSpirit and
      ' the response parser handle it.
      If zip.Trim.Length <> 0 Then
        eBTAccountRow.Zip = zip
      Else
        eBTAccountRow.Zip = CStr(0)
      End If

      eBTAccountRow.DateOfBirth = dateOfBirth
      eBTAccountRow.Clinic = clinic
      eBTAccountRow.ComputerName = mComputerName
      eBTAccountRow.LanguageIndicator = CStr(languageIndicator)

      ' Existing rows keep their card number and access code. Only a null card number is replaced
      ' by an empty string, and only a missing or blank access code defaults to
      ' AllowAccountAccessIndicator. This path sets no change flag, so editing an existing row
      ' here does not by itself make ChangesToSave return True.
      If eBTAccountRow.IsCardNumberNull Then
        eBTAccountRow.CardNumber = ""
      End If
      If eBTAccountRow.CardholderAccess Is Nothing OrElse eBTAccountRow.CardholderAccess.ToString.Trim = "" Then
        eBTAccountRow.CardholderAccess = AllowAccountAccessIndicator
      End If

    End If

  End Sub

  '----------------------
  'Assign Card to Account 
  '----------------------
  Public Sub IssueCard(ByVal cardNumber As String, ByVal householdAccountType As EBTHouseholdAccountActionCode)
    Dim eBTAccountRow As dsEBTHouseholdAccount.EBTAccountRow
    ' Assigns the card to the role's row, re-enables access and sets NewCard so the change is
    ' picked up as pending; a missing row raises through ThrowNotFoundException.
    eBTAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(GetPriAltIndicator(householdAccountType))
    If Not eBTAccountRow Is Nothing Then
      eBTAccountRow.CardNumber = cardNumber
      eBTAccountRow.CardholderAccess = AllowAccountAccessIndicator
      eBTAccountRow.ComputerName = mComputerName
      eBTAccountRow.NewCard = True

      'if necessary (when roles change) nullify the 
      'card on the other role
      Dim otherEBTAccountRow As dsEBTHouseholdAccount.EBTAccountRow
      ' The other role is the alternate row when the primary is being set up, and the primary row
      ' for any other action code. If that row holds the same card number it is blanked, so the
      ' card stays only on the row it was issued to. For example, issuing card 1234 to the primary
      ' clears 1234 from the alternate, while a different alternate card is left as is.
      Dim whichAccount As String = String.Empty
      If (householdAccountType = EBTHouseholdAccountActionCode.PrimaryAccountSetupCommand) Then
        whichAccount = mAlternateIndicator
      Else
        whichAccount = mPrimaryIndicator
      End If
      otherEBTAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(whichAccount)
      If Not otherEBTAccountRow Is Nothing Then
        If otherEBTAccountRow.CardNumber = cardNumber Then
          otherEBTAccountRow.CardNumber = ""
        End If
      End If

    Else
      ThrowNotFoundException(householdAccountType)
    End If
  End Sub

  '----------------------
  ' Update Information - Primary or Alternate Account
  '----------------------
  Public Sub UpdateDemographics(ByVal householdAccountType As EBTHouseholdAccountActionCode, _
                                ByVal phoneNumber As String, _
                                ByVal firstName As String, _
                                ByVal middleInitial As String, _
                                ByVal lastName As String, _
                                ByVal MailAddress1 As String, _
                                ByVal MailAddress2 As String, _
                                ByVal city As String, _
                                ByVal state As String, _
                                ByVal zip As String, _
                                ByVal dateOfBirth As Date, _
                                ByVal clinic As String, _
                                ByVal languageIndicator As String)

    Dim eBTAccountRow As dsEBTHouseholdAccount.EBTAccountRow
    Dim rules As New DRALENIA.BPDS.Rules


    ' Unlike AddDemographicInfo, this method does not create a row. A missing role row raises
    ' through ThrowNotFoundException, and a found row is overwritten and flagged.
    eBTAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(GetPriAltIndicator(householdAccountType))
    If Not eBTAccountRow Is Nothing Then

      If phoneNumber.Trim.Length > 0 Then
        eBTAccountRow.PhoneNumber = phoneNumber
      Else
        eBTAccountRow.PhoneNumber = 0
      End If
      eBTAccountRow.FirstName = firstName
      eBTAccountRow.MiddleInitial = middleInitial
      eBTAccountRow.LastName = lastName
      eBTAccountRow.MailAddress1 = MailAddress1
      eBTAccountRow.MailAddress2 = MailAddress2
      eBTAccountRow.City = city
      eBTAccountRow.State = state

      If zip.Trim.Length > 0 Then
        eBTAccountRow.Zip = zip
      Else
        eBTAccountRow.Zip = CStr(0)
      End If

      eBTAccountRow.DateOfBirth = dateOfBirth
      eBTAccountRow.Clinic = clinic
      ' languageIndicator arrives here as a String and is stored as passed, whereas the other
      ' loaders take a Char and convert it with CStr.
      eBTAccountRow.LanguageIndicator = languageIndicator
      eBTAccountRow.ComputerName = mComputerName
      'Mark the account as changed so that it will save the changes made to the account
      eBTAccountRow.AccountChanged = True
    Else
      ThrowNotFoundException(householdAccountType)
    End If

  End Sub

  '----------------------
  'Disable Card
  '----------------------
  Public Sub DisableAccount(ByVal householdAccountType As EBTHouseholdAccountActionCode)

    Dim eBTAccountRow As dsEBTHouseholdAccount.EBTAccountRow
    ' Writes the disable code and flags the row so the change is sent. The card number stays on
    ' the row, but GetPrimaryCardNumber, GetAlternateCardNumber and GetPrimaryDOB return blank
    ' values while the code is set.
    eBTAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(GetPriAltIndicator(householdAccountType))
    If Not eBTAccountRow Is Nothing Then

      eBTAccountRow.CardholderAccess = DisableAccountAccessIndicator

      eBTAccountRow.ComputerName = mComputerName

      'Mark the account as changed so that it will save the changes made to the account
      eBTAccountRow.AccountChanged = True
    Else
      ThrowNotFoundException(householdAccountType)
    End If

  End Sub

  '----------------------
  'Enable Card
  '----------------------
  Public Sub EnableAccount(ByVal householdAccountType As EBTHouseholdAccountActionCode)

    Dim eBTAccountRow As dsEBTHouseholdAccount.EBTAccountRow
    ' Reverses DisableAccount by writing the allow code; like DisableAccount, a missing role row
    ' raises through ThrowNotFoundException.
    eBTAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(GetPriAltIndicator(householdAccountType))
    If Not eBTAccountRow Is Nothing Then
      eBTAccountRow.CardholderAccess = AllowAccountAccessIndicator
      eBTAccountRow.ComputerName = mComputerName

      'Mark the account as changed so that it will save the changes made to the account
      eBTAccountRow.AccountChanged = True
    Else
      ThrowNotFoundException(householdAccountType)
    End If

  End Sub

  '----------------------
  ' Account Status
  '----------------------
  Public Property HouseholdAccountStatusActive() As Boolean
    Get
      Dim eBTAccountRow As dsEBTHouseholdAccount.EBTAccountRow
      ' Reads Rows(0), the first row in the table whatever its role, so the table must hold at
      ' least one row. The result is False only when that row's access code equals
      ' DisableAccountAccessIndicator.
      eBTAccountRow = CType(ds.EBTAccount.Rows(0), dsEBTHouseholdAccount.EBTAccountRow)

      If eBTAccountRow.CardholderAccess = DisableAccountAccessIndicator Then
        Return False
      End If

      Return True
    End Get

    Set(ByVal Value As Boolean)
      Dim eBTAccountRow As dsEBTHouseholdAccount.EBTAccountRow
      ' Writes to the same first row as the getter and always flags it AccountChanged, so setting
      ' the property leaves pending work even when the value did not change.
      eBTAccountRow = CType(ds.EBTAccount.Rows(0), dsEBTHouseholdAccount.EBTAccountRow)

      If Value = True Then
        eBTAccountRow.CardholderAccess = AllowAccountAccessIndicator
      Else
        eBTAccountRow.CardholderAccess = DisableAccountAccessIndicator
      End If

      eBTAccountRow.ComputerName = mComputerName
      eBTAccountRow.AccountChanged = True

    End Set

  End Property

  Public Sub LoadFromSpirit(ByVal householdID As String, _
                            ByVal HouseholdAccountType As EBTHouseholdAccountActionCode, _
                            ByVal phoneNumber As String, _
                            ByVal firstName As String, _
                            ByVal middleInitial As String, _
                            ByVal lastName As String, _
                            ByVal MailAddress1 As String, _
                            ByVal MailAddress2 As String, _
                            ByVal city As String, _
                            ByVal state As String, _
                            ByVal zip As String, _
                            ByVal dateOfBirth As Date, _
                            ByVal clinic As String, _
                            ByVal languageIndicator As Char)

    Dim eBTAccountRow As dsEBTHouseholdAccount.EBTAccountRow
    ' Builds a row from data loaded from SPIRIT, with access allowed and a blank card number, then
    ' accepts the changes. No change flag is set, so a freshly loaded household does not count as
    ' pending work. PrimaryAltIndicator is the table's key, so loading the same role twice without
    ' clearing the table makes Rows.Add fail.
    eBTAccountRow = ds.EBTAccount.NewEBTAccountRow
    eBTAccountRow.HouseholdID = householdID
    eBTAccountRow.PrimaryAltIndicator = GetPriAltIndicator(HouseholdAccountType)
    eBTAccountRow.CardholderAccess = AllowAccountAccessIndicator

    If phoneNumber.Trim.Length > 0 Then
      eBTAccountRow.PhoneNumber = phoneNumber
    Else
      eBTAccountRow.PhoneNumber = 0
    End If

    eBTAccountRow.FirstName = firstName
    eBTAccountRow.MiddleInitial = middleInitial
    eBTAccountRow.LastName = lastName

    eBTAccountRow.MailAddress1 = MailAddress1
    eBTAccountRow.MailAddress2 = MailAddress2
    eBTAccountRow.City = city
    eBTAccountRow.State = state
    If zip.Trim.Length > 0 Then
      eBTAccountRow.Zip = zip
    Else
      eBTAccountRow.Zip = CStr(0)
    End If

    eBTAccountRow.DateOfBirth = dateOfBirth
    eBTAccountRow.Clinic = clinic
    eBTAccountRow.ComputerName = mComputerName
    eBTAccountRow.LanguageIndicator = CStr(languageIndicator)
    eBTAccountRow.CardNumber = ""
    ds.EBTAccount.Rows.Add(eBTAccountRow)
    ' AcceptChanges commits every pending row in the dataset, not just this one, so all rows end
    ' up Unchanged.
    ds.AcceptChanges()
  End Sub

  Public Sub MarkAccountChangesAsSaved()
    ' Clears all three pending-work flags on both role rows, after which HasAccountChanges returns
    ' False for each. Call it only once the changes have been sent, because the flags are the only
    ' record that they were pending.
    Dim eBTPrimaryAccountRow As dsEBTHouseholdAccount.EBTAccountRow
    Dim eBTAlternateAccountRow As dsEBTHouseholdAccount.EBTAccountRow
    eBTPrimaryAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(PrimaryIndicator)
    If Not eBTPrimaryAccountRow Is Nothing Then
      eBTPrimaryAccountRow.NewAccount = False
      eBTPrimaryAccountRow.NewCard = False
      eBTPrimaryAccountRow.AccountChanged = False
    End If

    eBTAlternateAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(AlternateIndicator)
    If Not eBTAlternateAccountRow Is Nothing Then
      eBTAlternateAccountRow.NewAccount = False
      eBTAlternateAccountRow.NewCard = False
      eBTAlternateAccountRow.AccountChanged = False
    End If

  End Sub


  ''' <summary>
  ''' With initialLoad True, the date is set without flagging the row, so filling in a DOB while
  ''' loading does not count as a change. A missing role row is ignored rather than raising.
  ''' </summary>
  Public Sub UpdateDOB(ByVal householdAccountType As EBTHouseholdAccountActionCode, ByVal DOB As Date, Optional ByVal initialLoad As Boolean = False)
    Dim eBTAccountRow As dsEBTHouseholdAccount.EBTAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(GetPriAltIndicator(householdAccountType))
    If Not eBTAccountRow Is Nothing Then
      eBTAccountRow.DateOfBirth = DOB
      If Not initialLoad Then
        eBTAccountRow.AccountChanged = True
      End If
    End If
  End Sub

  ''' <summary>
  ''' Stores the SPIRIT cardholder ID, appending an underscore and the proxy sequence when one is
  ''' given. For example, state ID ABC with proxy 2 gives ABC_2, and with no proxy just ABC. A
  ''' missing role row is ignored.
  ''' </summary>
  Public Sub SetSPIRITCardholderID(ByVal householdAccountType As EBTHouseholdAccountActionCode, ByVal stateWicID As String, Optional ByVal proxySeqNumber As String = "")
    Dim eBTAccountRow As dsEBTHouseholdAccount.EBTAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(GetPriAltIndicator(householdAccountType))
    If Not eBTAccountRow Is Nothing Then
      If proxySeqNumber.Trim.Length > 0 Then
        eBTAccountRow.SPIRITCardholderID = stateWicID & "_" & proxySeqNumber
      Else
        eBTAccountRow.SPIRITCardholderID = stateWicID
      End If
    End If
  End Sub

  '----------------------
  ' Change to save for primary, alternate or both
  '----------------------
  Public Function ChangesToSave() As Boolean
    ' Counts rows with any of the three flags set by filtering the table's DefaultView. The filter
    ' stays on that view after return, so anything else reading DefaultView sees only flagged
    ' rows. Example: a primary row with only NewCard True and a clean alternate row give a count
    ' of 1, so the result is True.
    Dim dv As DataView = ds.EBTAccount.DefaultView
    dv.RowFilter = "AccountChanged=True OR NewCard=True OR NewAccount=True"
    Return (dv.Count > 0)
  End Function

  Public Function HasAccountChanges(ByVal householdAccountType As EBTHouseholdAccountActionCode) As Boolean
    Dim eBTAccountRow As dsEBTHouseholdAccount.EBTAccountRow
    ' Same test as ChangesToSave but for one role; a missing role row means nothing to save and
    ' returns False.
    eBTAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(GetPriAltIndicator(householdAccountType))
    If eBTAccountRow Is Nothing Then
      Return False
    Else
      If eBTAccountRow.AccountChanged Or eBTAccountRow.NewAccount Or eBTAccountRow.NewCard Then
        Return True
      Else
        Return False
      End If
    End If
  End Function


  Public Function GetComputerName() As String
    Dim eBTAccountRow As dsEBTHouseholdAccount.EBTAccountRow
    ' This getter and GetHouseholdID read only the primary row and return an empty string when
    ' there is none, even if an alternate row exists.
    eBTAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(PrimaryIndicator)
    If Not eBTAccountRow Is Nothing Then
      Return eBTAccountRow.ComputerName
    Else
      Return ""
    End If
  End Function

  Public Function GetHouseholdID() As String
    Dim eBTAccountRow As dsEBTHouseholdAccount.EBTAccountRow
    eBTAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(PrimaryIndicator)
    If Not eBTAccountRow Is Nothing Then
      Return eBTAccountRow.HouseholdID
    Else
      Return ""
    End If
  End Function

  Public Function CheckForQUALATIAChanges(ByVal participant As Participant, ByVal PrimaryCardholderOwner As Common.Utilities.EBTHouseholdAccountCardholderOwner, ByVal AlternateCardholderOwner As Common.Utilities.EBTHouseholdAccountCardholderOwner) As Boolean
    ' Syncs the account rows with the participant record and reports whether anything needs
    ' sending. The result starts from the primary row's existing flags, so a row already marked
    ' NewCard returns True even if no field differs. The primary row must exist, because the With
    ' block uses it without a check.
    CheckForQUALATIAChanges = HasAccountChanges(EBTHouseholdAccountActionCode.PrimaryAccountSetupCommand)

    'primary account
    Dim eBTPrimaryAccountRow As dsEBTHouseholdAccount.EBTAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(PrimaryIndicator)

    Dim proxyFirstName, proxyLastName, proxyMiddleName As String
    With eBTPrimaryAccountRow
      ' When the participant is the cardholder, name and date of birth come from the member. For a
      ' proxy, only the three name parts come from GetProxyName, and the DOB is left untouched.
      If PrimaryCardholderOwner = EBTHouseholdAccountCardholderOwner.CICardholder Then
        If .FirstName <> participant.Member.FirstName Then
          .FirstName = participant.Member.FirstName
          CheckForQUALATIAChanges = True
        End If
        If .MiddleInitial <> participant.Member.MiddleInitial Then
          .MiddleInitial = participant.Member.MiddleInitial
          CheckForQUALATIAChanges = True
        End If
        If .LastName <> participant.Member.LastName Then
          .LastName = participant.Member.LastName
          CheckForQUALATIAChanges = True
        End If
        If .DateOfBirth <> participant.Member.DateOfBirth Then
          .DateOfBirth = participant.Member.DateOfBirth
          CheckForQUALATIAChanges = True
        End If
      End If
      If PrimaryCardholderOwner = EBTHouseholdAccountCardholderOwner.ProxyCardholder Then
        ' GetProxyName fills slots 1 to 3 with first name, middle initial and last name; slot 0 is
        ' not used.
        Dim names() As String = GetProxyName(participant, EBTHouseholdAccountActionCode.PrimaryAccountSetupCommand)
        proxyFirstName = names(1)
        proxyMiddleName = names(2)
        proxyLastName = names(3)
        If .FirstName <> proxyFirstName Then
          .FirstName = proxyFirstName
          CheckForQUALATIAChanges = True
        End If
        If .MiddleInitial <> proxyMiddleName Then
          .MiddleInitial = proxyMiddleName
          CheckForQUALATIAChanges = True
        End If
        If .LastName <> proxyLastName Then
          .LastName = proxyLastName
          CheckForQUALATIAChanges = True
        End If
      End If

      'Clinic
      If .Clinic <> participant.Member.ClinicId Then
        ' Clinic, phone and mailing address are synced from the participant whatever the
        ' cardholder type, but only on the primary row; the alternate row below gets names and DOB
        ' only.
        .Clinic = participant.Member.ClinicId
        CheckForQUALATIAChanges = True
      End If

      'Phone number
      If Not .IsPhoneNumberNull Then
        ' Compares digits only. A household phone of (555) 123-4567 becomes 5551234567 and matches
        ' a stored 5551234567, so formatting alone is not a change. A stored 0 with a phone that
        ' has no digits also counts as equal, and a null stored phone is skipped entirely.
        Dim phoneDigits As String = DigitsOnly(participant.Household.Telephone1)
        If .PhoneNumber.ToString <> phoneDigits AndAlso Not (.PhoneNumber = 0 And phoneDigits.Length = 0) Then
          ' Stores the digits as an Int64, or 0 when the household phone has no digits.
          .PhoneNumber = If(phoneDigits.Length > 0, Convert.ToInt64(phoneDigits), 0L)
          CheckForQUALATIAChanges = True
        End If
      End If
      If .MailAddress1 <> participant.Household.MailAddress Then
        .MailAddress1 = participant.Household.MailAddress
        CheckForQUALATIAChanges = True
      End If
      If Not .IsMailAddress2Null Then
        ' The household record supplies a single mail address line, so any non-blank second line
        ' on the row is cleared and counts as a change.
        If .MailAddress2 <> "" Then
          .MailAddress2 = ""
          CheckForQUALATIAChanges = True
        End If
      End If
      If .City <> participant.Household.MailCity Then
        .City = participant.Household.MailCity
        CheckForQUALATIAChanges = True
      End If
      If .State <> participant.Household.MailState Then
        .State = participant.Household.MailState
        CheckForQUALATIAChanges = True
      End If
      If .Zip <> participant.Household.MailZip Then
        .Zip = participant.Household.MailZip
        CheckForQUALATIAChanges = True
      End If
      ' The computer name is stamped even when nothing changed.
      .ComputerName = mComputerName
    End With
    ' Overwrites AccountChanged with the overall result, so a row with NewCard or NewAccount set
    ' but no differing field also ends up with AccountChanged True.
    eBTPrimaryAccountRow.AccountChanged = CheckForQUALATIAChanges

    'alternate account
    Dim eBTAlternateAccountRow As dsEBTHouseholdAccount.EBTAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(AlternateIndicator)

    If Not eBTAlternateAccountRow Is Nothing Then
      Dim altAccountChanged As Boolean = False

      ' The alternate check starts from the alternate row's own flags and feeds the overall result
      ' only when something is pending. In that case its AccountChanged is set to True; it is not
      ' cleared here otherwise.
      altAccountChanged = HasAccountChanges(EBTHouseholdAccountActionCode.AlternateAccountSetupCommand)
      With eBTAlternateAccountRow
        If AlternateCardholderOwner = EBTHouseholdAccountCardholderOwner.CICardholder Then
          If .FirstName <> participant.Member.FirstName Then
            .FirstName = participant.Member.FirstName
            altAccountChanged = True
          End If
          If .MiddleInitial <> participant.Member.MiddleInitial Then
            .MiddleInitial = participant.Member.MiddleInitial
            altAccountChanged = True
          End If
          If .LastName <> participant.Member.LastName Then
            .LastName = participant.Member.LastName
            altAccountChanged = True
          End If
          If .DateOfBirth <> participant.Member.DateOfBirth Then
            .DateOfBirth = participant.Member.DateOfBirth
            altAccountChanged = True
          End If
        End If
        If AlternateCardholderOwner = EBTHouseholdAccountCardholderOwner.ProxyCardholder Then
          Dim names() As String = GetProxyName(participant, EBTHouseholdAccountActionCode.AlternateAccountSetupCommand)
          proxyFirstName = names(1)
          proxyMiddleName = names(2)
          proxyLastName = names(3)
          If .FirstName <> proxyFirstName Then
            .FirstName = proxyFirstName
            altAccountChanged = True
          End If
          If .MiddleInitial <> proxyMiddleName Then
            .MiddleInitial = proxyMiddleName
            altAccountChanged = True
          End If
          If .LastName <> proxyLastName Then
            .LastName = proxyLastName
            altAccountChanged = True
          End If
        End If

      End With

      If altAccountChanged Then
        eBTAlternateAccountRow.AccountChanged = True
        CheckForQUALATIAChanges = True
      End If
    End If

  End Function

  Public Function GetPrimaryDOB() As String
    Dim eBTPrimaryAccountRow As dsEBTHouseholdAccount.EBTAccountRow
    ' Returns Date.MinValue as text when there is no primary row or its access is disabled. This
    ' is the same text a row holding Date.MinValue would give, and its format follows the current
    ' culture.
    eBTPrimaryAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(mPrimaryIndicator)
    If Not eBTPrimaryAccountRow Is Nothing Then
      If eBTPrimaryAccountRow.CardholderAccess = DisableAccountAccessIndicator Then
        Return CStr(Date.MinValue)
      Else
        Return CStr(eBTPrimaryAccountRow.DateOfBirth)
      End If
    Else
      Return CStr(Date.MinValue)
    End If
  End Function

  Public Function GetPrimaryCardholderID() As String
    Dim eBTPrimaryAccountRow As dsEBTHouseholdAccount.EBTAccountRow
    ' Returns an empty string when there is no primary row or its SPIRIT cardholder ID is null.
    eBTPrimaryAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(mPrimaryIndicator)
    If Not eBTPrimaryAccountRow Is Nothing Then
      If Not eBTPrimaryAccountRow.IsSPIRITCardholderIDNull Then
        Return eBTPrimaryAccountRow.SPIRITCardholderID
      End If
    End If
    Return String.Empty
  End Function

  Public Function GetProxyName(ByVal participant As Participant, ByVal householdAccountType As EBTHouseholdAccountActionCode) As String()
    ' Picks the proxy whose number is the last character of the household's stored cardholder ID
    ' for the role. A 1 selects the authorized representative, and 2 and 3 select the first and
    ' second alternate representatives. An ID of the form SetSPIRITCardholderID builds, such as
    ' ABC_2, selects the first alternate representative.
    Dim proxyNames(3) As String
    Dim rep As Integer
    If householdAccountType = EBTHouseholdAccountActionCode.PrimaryAccountSetupCommand Then
      ' Val turns the single character into its number; a letter, such as the C at the end of ABC,
      ' gives 0.
      rep = Val(participant.Household.EbtPrimaryCardholderID.Last)
    ElseIf householdAccountType = EBTHouseholdAccountActionCode.AlternateAccountSetupCommand Then
      rep = Val(participant.Household.EbtAlternateCardholderID.Last)
    End If
    ' Any other value, including rep 0 for action codes other than the two setup commands,
    ' returns blank names. In CheckForQUALATIAChanges that clears the stored proxy names.
    Select Case rep
      Case 1
        proxyNames(1) = participant.Household.AuthRepFirstName
        proxyNames(2) = participant.Household.AuthRepMiddleInitial
        proxyNames(3) = participant.Household.AuthRepLastName
      Case 2
        proxyNames(1) = participant.Household.AltRep1FirstName
        proxyNames(2) = participant.Household.AltRep1MiddleInitial
        proxyNames(3) = participant.Household.AltRep1LastName
      Case 3
        proxyNames(1) = participant.Household.AltRep2FirstName
        proxyNames(2) = participant.Household.AltRep2MiddleInitial
        proxyNames(3) = participant.Household.AltRep2LastName
      Case Else
        proxyNames(1) = ""
        proxyNames(2) = ""
        proxyNames(3) = ""
    End Select
    Return proxyNames
  End Function

  Public Function GetPrimaryCardNumber() As String
    Dim eBTPrimaryAccountRow As dsEBTHouseholdAccount.EBTAccountRow
    ' Both card number getters return an empty string when the role row is missing or its access
    ' code is the disable code, so a disabled card's number is not returned even though the row
    ' still stores it.
    eBTPrimaryAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(mPrimaryIndicator)
    If Not eBTPrimaryAccountRow Is Nothing Then
      If eBTPrimaryAccountRow.CardholderAccess = DisableAccountAccessIndicator Then
        Return ""
      Else
        Return eBTPrimaryAccountRow.CardNumber
      End If
    Else
      Return ""
    End If
  End Function

  Public Function GetAlternateCardNumber() As String
    Dim eBTAlternateAccountRow As dsEBTHouseholdAccount.EBTAccountRow
    eBTAlternateAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(mAlternateIndicator)
    If Not eBTAlternateAccountRow Is Nothing Then
      If eBTAlternateAccountRow.CardholderAccess = DisableAccountAccessIndicator Then
        Return ""
      Else
        Return eBTAlternateAccountRow.CardNumber
      End If
    Else
      Return ""
    End If
  End Function


  Public Function HasAlternateAccount() As Boolean
    Dim eBTAlternateAccountRow As dsEBTHouseholdAccount.EBTAccountRow
    ' This check and HasPrimaryAccount only test that a row exists; a row whose access is disabled
    ' still counts.
    eBTAlternateAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(AlternateIndicator)

    If Not eBTAlternateAccountRow Is Nothing Then
      Return True
    End If
    Return False
  End Function

  Public Function HasPrimaryAccount() As Boolean
    Dim eBTPrimaryAccountRow As dsEBTHouseholdAccount.EBTAccountRow
    eBTPrimaryAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(PrimaryIndicator)

    If Not eBTPrimaryAccountRow Is Nothing Then
      Return True
    Else
      Return False
    End If
  End Function


  Public Function ValidDOB(ByVal householdAccountType As EBTHouseholdAccountActionCode) As Boolean
    ' Date.MinValue marks an unknown date of birth, so both a row holding it and a missing row
    ' give False.
    Dim eBTAccountRow As dsEBTHouseholdAccount.EBTAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(GetPriAltIndicator(householdAccountType))
    If Not eBTAccountRow Is Nothing Then
      If eBTAccountRow.DateOfBirth = Date.MinValue Then
        Return False
      Else
        Return True
      End If
    Else
      Return False
    End If
  End Function

  Private Sub AddEBTAccountRow(ByVal householdID As String, ByVal HouseholdAccountType As EBTHouseholdAccountActionCode, _
                               ByVal phoneNumber As String, _
                               ByVal firstName As String, _
                               ByVal middleInitial As String, _
                               ByVal lastName As String, _
                               ByVal MailAddress1 As String, _
                               ByVal MailAddress2 As String, _
                               ByVal city As String, _
                               ByVal state As String, _
                               ByVal zip As String, _
                               ByVal dateOfBirth As Date, _
                               ByVal clinic As String, _
                               ByVal languageIndicator As Char, _
                               Optional ByVal newAccount As Boolean = False, _
                               Optional ByVal cardNumber As String = "")

    Dim newEBTAccountRow As dsEBTHouseholdAccount.EBTAccountRow

    ' Used by AddDemographicInfo. Unlike the update paths, the zip is stored exactly as passed,
    ' with no 0 put in place of a blank. AcceptChanges then commits all rows, so only the
    ' NewAccount flag passed in marks this row as new work.
    newEBTAccountRow = ds.EBTAccount.NewEBTAccountRow
    newEBTAccountRow.HouseholdID = householdID
    newEBTAccountRow.PrimaryAltIndicator = GetPriAltIndicator(HouseholdAccountType)
    newEBTAccountRow.CardholderAccess = AllowAccountAccessIndicator

    If phoneNumber.Trim.Length > 0 Then
      newEBTAccountRow.PhoneNumber = phoneNumber
    Else
      newEBTAccountRow.PhoneNumber = 0
    End If

    newEBTAccountRow.FirstName = firstName
    newEBTAccountRow.MiddleInitial = middleInitial
    newEBTAccountRow.LastName = lastName

    newEBTAccountRow.MailAddress1 = MailAddress1
    newEBTAccountRow.MailAddress2 = MailAddress2
    newEBTAccountRow.City = city
    newEBTAccountRow.State = state
    newEBTAccountRow.Zip = zip
    newEBTAccountRow.DateOfBirth = dateOfBirth
    newEBTAccountRow.Clinic = clinic
    newEBTAccountRow.CardNumber = cardNumber
    newEBTAccountRow.ComputerName = mComputerName
    newEBTAccountRow.NewAccount = newAccount
    newEBTAccountRow.LanguageIndicator = CStr(languageIndicator)

    ds.EBTAccount.Rows.Add(newEBTAccountRow)
    ds.AcceptChanges()

  End Sub

  Private Sub ThrowNotFoundException(ByVal householdAccountType As EBTHouseholdAccountActionCode)
    Dim AccountType As String
    ' Any action code other than the primary setup is reported as the Authorized Representative
    ' account, matching how GetPriAltIndicator sends those codes to the alternate row.
    If householdAccountType = EBTHouseholdAccountActionCode.PrimaryAccountSetupCommand Then
      AccountType = "Primary"
    Else
      AccountType = "Authorized Representative"
    End If
    ' The rule is added to the inherited BrokenRules collection and the whole collection is
    ' thrown, so any rules already recorded on this object travel with the exception.
    Me.BrokenRules.Add(Rule.LevelTypeEnum.Error, AccountType & " account doesn't exist in the dataset.", "", "")
    Throw New BusinessObjectException(Me.BrokenRules)
  End Sub

  ''' <summary>
  ''' Keeps only the characters 0 to 9, in order: (555) 123-4567 gives 5551234567, and an all-letter
  ''' string gives an empty result.
  ''' </summary>
  Private Shared Function DigitsOnly(ByVal value As String) As String
    Dim digits As New StringBuilder
    For Each c As Char In value
      If c >= "0"c AndAlso c <= "9"c Then
        digits.Append(c)
      End If
    Next
    Return digits.ToString()
  End Function

  ''' <summary>
  ''' Only PrimaryAccountSetupCommand maps to the primary indicator; every other action code,
  ''' including status and inquiry codes, maps to the alternate indicator.
  ''' </summary>
  Private Function GetPriAltIndicator(ByVal householdAccountType As EBTHouseholdAccountActionCode) As String
    If householdAccountType = EBTHouseholdAccountActionCode.PrimaryAccountSetupCommand Then
      Return mPrimaryIndicator
    End If
    Return mAlternateIndicator
  End Function

  Public Function GetSerializedQUALATIAAccountQueryMessage(ByVal householdID As String, _
                                                      ByVal primaryAlternateIndicator As String, _
                                                      ByVal ConnInfo As Ralrivel.PrineTix.QUALATIAConnectionInfo, _
                                                      ByVal clinicId As String, _
                                                      ByVal agencyId As String) As String
    Dim messageText As String
    Try
      ' A blank database user falls back to BATCHUSER, and the value is kept in mUserID for the
      ' UserID property.
      mUserID = DBHelper.User
      If (mUserID.Trim().Length() = 0) Then
        mUserID = "BATCHUSER"
      End If

      Dim QUALATIATran As New QUALATIAAccountSetupTransaction
      ' Builds an account status inquiry from the arguments alone; no dataset row is read.
      QUALATIATran.SetBaseData("3600", mComputerName, mUserID, ConnInfo, clinicId, agencyId)
      QUALATIATran.SetMsgData(EBTHouseholdAccountActionCode.AccountStatusInquiryCommand, householdID, primaryAlternateIndicator, False)

      messageText = QUALATIATran.GetMessageText()

    Finally
      ' The Finally block closes the shared connection when no transaction is active, even when
      ' building the message throws; inside a transaction the connection is left open for the
      ' caller to finish.
      If (Not DBHelper.inTransaction AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try

    Return messageText
  End Function

  'Build the QUALATIA Account Status to serialize for the QUALATIA Gateway WebService 
  Public Function GetSerializedQUALATIAAccountStatusQueryMessage(ByVal householdID As String, _
                                                            ByVal primaryAlternateIndicator As String, _
                                                            ByVal QUALATIAConn As Ralrivel.PrineTix.QUALATIAConnectionInfo, _
                                                            ByVal clinicId As String, _
                                                            ByVal agencyId As String, _
                                                            Optional ByVal isComplianceBuy As Boolean = False) As String
    Dim messageText As String
    Try
      mUserID = DBHelper.User
      If (mUserID.Trim().Length() = 0) Then
        mUserID = "BATCHUSER"
      End If

      Dim QUALATIATran As New QUALATIAAccountSetupTransaction
      QUALATIATran.SetBaseData("3600", mComputerName, mUserID, QUALATIAConn, clinicId, agencyId)
      ' Differs from the inquiry builder above only in the action code it sends and in passing the
      ' compliance-buy flag through.
      QUALATIATran.SetMsgData(EBTHouseholdAccountActionCode.AccountStatusCommand, householdID, primaryAlternateIndicator, isComplianceBuy)
      messageText = QUALATIATran.GetMessageText()
    Finally
      If (Not DBHelper.inTransaction AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try

    Return messageText
  End Function

  Public Function GetSerializedQUALATIAAccountSetupMessage(ByVal householdAccountType As EBTHouseholdAccountActionCode, _
                                                      ByVal ConnInfo As Ralrivel.PrineTix.QUALATIAConnectionInfo, _
                                                      ByVal clinicId As String, _
                                                      ByVal agencyId As String, _
                                                      ByVal isComplianceBuy As Boolean, _
                                                      ByVal isPinReset As Boolean) As String
    Dim messageText As String
    Try
      mUserID = DBHelper.User
      If (mUserID.Trim().Length() = 0) Then
        mUserID = "BATCHUSER"
      End If

      Dim eBTAccountRow As dsEBTHouseholdAccount.EBTAccountRow
      Select Case householdAccountType
        ' Status and state-change messages use the first row in the table whatever its role. Every
        ' other code uses the role row from GetPriAltIndicator, which must exist.
        Case EBTHouseholdAccountActionCode.AccountStatusCommand, EBTHouseholdAccountActionCode.ChangeWicStateCommand
          eBTAccountRow = CType(ds.EBTAccount.Rows(0), dsEBTHouseholdAccount.EBTAccountRow)
        Case Else
          eBTAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(GetPriAltIndicator(householdAccountType))
      End Select

      Dim QUALATIATran As New QUALATIAAccountSetupTransaction
      ' The computer name comes from the row, which every loader and editor here stamps, rather
      ' than directly from mComputerName. Every row field goes into the message, with the phone
      ' sent as text, so a stored 0 is sent as 0.
      QUALATIATran.SetBaseData("1000", eBTAccountRow.ComputerName, mUserID, ConnInfo, clinicId, agencyId)
      QUALATIATran.SetMsgData(householdAccountType, _
                          eBTAccountRow.HouseholdID, _
                          eBTAccountRow.PrimaryAltIndicator, _
                          eBTAccountRow.CardholderAccess, _
                          eBTAccountRow.PhoneNumber.ToString, _
                          eBTAccountRow.FirstName, _
                          eBTAccountRow.MiddleInitial, _
                          eBTAccountRow.LastName, _
                          eBTAccountRow.MailAddress1, _
                          eBTAccountRow.MailAddress2, _
                          eBTAccountRow.City, _
                          eBTAccountRow.State, _
                          eBTAccountRow.Zip, _
                          eBTAccountRow.DateOfBirth, _
                          eBTAccountRow.LanguageIndicator, _
                          eBTAccountRow.Clinic, _
                          eBTAccountRow.CardNumber, _
                          isComplianceBuy, _
                          isPinReset)

      messageText = QUALATIATran.GetMessageText()

    Finally
      If (Not DBHelper.inTransaction AndAlso _
                DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try

    Return messageText
  End Function

  Public Function DeserializeQUALATIAAccountSetupResponse(ByVal msgText As String) As Ralrivel.PrineTix.QUALATIATransactionOutcome
    Dim serialQUALATIATran As New XmlSerializer(GetType(QUALATIAAccountSetupTransaction))
    Dim deserQUALATIATran As New QUALATIAAccountSetupTransaction
    Dim envelopeTag As String = String.Empty
    Dim qualatiaOutcome As New QUALATIATransactionOutcome(New dsQUALATIATransactionOutcome)
    Dim header, footer, bodyFooter As String
    ' These markers let the method strip the SOAP wrapper so the bare ACCT_SETUP_MSG element can
    ' be deserialized. Everything from the first SOAP-ENV tag up to ACCT_SETUP_MSG is removed,
    ' along with the Body and Envelope closing tags. That leaves the XML declaration followed
    ' directly by the ACCT_SETUP_MSG element.
    header = "<SOAP-ENV:"
    footer = "</SOAP-ENV:Envelope>"
    bodyFooter = "</SOAP-ENV:Body>"

    Dim sr As StringReader = Nothing
    Dim xtr As XmlTextReader = Nothing

    Try
      'update the prefix to make it match the one on the dataset .xsd file
      If InStr(msgText, "<soap:Envelope", CompareMethod.Binary) > 0 Then
        msgText = msgText.Replace("soap", "SOAP-ENV")
      End If
      ' Drops anything before the XML declaration. The message must contain both a declaration and
      ' an ACCT_SETUP_MSG element; otherwise IndexOf returns -1 and Substring throws.
      msgText = msgText.Substring(msgText.IndexOf("<?"))
      envelopeTag = msgText.Substring(msgText.IndexOf(header), msgText.IndexOf("<ACCT_SETUP_MSG") - msgText.IndexOf(header))
      msgText = msgText.Replace(envelopeTag, "")
      msgText = msgText.Replace(footer, "")
      msgText = msgText.Replace(bodyFooter, "")

      sr = New System.IO.StringReader(msgText)
      xtr = New XmlTextReader(sr)
      ' With no resolver set, no external DTDs or entities are fetched while reading.
      xtr.XmlResolver = Nothing
      'deserialize to the QUALATIAAccountSetupTransaction variable
      deserQUALATIATran = CType(serialQUALATIATran.Deserialize(xtr), QUALATIAAccountSetupTransaction)

      ' The indicator in the response picks the row to refresh. When no row has it, a new row is
      ' filled and added only after every field is set.
      Dim eBTAccountRow As dsEBTHouseholdAccount.EBTAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(deserQUALATIATran.PRIMARY_ALTERNATE_IND)
      Dim AddRow As Boolean

      If eBTAccountRow Is Nothing Then
        eBTAccountRow = ds.EBTAccount.NewEBTAccountRow
        AddRow = True
      End If

      eBTAccountRow.HouseholdID = deserQUALATIATran.HOUSEHOLD_ID.Trim
      eBTAccountRow.PrimaryAltIndicator = deserQUALATIATran.PRIMARY_ALTERNATE_IND
      eBTAccountRow.CardholderAccess = deserQUALATIATran.CARDHOLDER_ACCESS
      ' Non-numeric phone text becomes 0; below, a blank or non-numeric zip likewise becomes the
      ' text 0.
      If IsNumeric(deserQUALATIATran.PHONE_NUMBER) Then
        eBTAccountRow.PhoneNumber = Convert.ToInt64(deserQUALATIATran.PHONE_NUMBER)
      Else
        eBTAccountRow.PhoneNumber = 0
      End If
      eBTAccountRow.FirstName = deserQUALATIATran.FIRST_NAME
      eBTAccountRow.LastName = deserQUALATIATran.LAST_NAME
      eBTAccountRow.MiddleInitial = deserQUALATIATran.MIDDLE_INITIAL
      eBTAccountRow.MailAddress1 = deserQUALATIATran.ADDRESS_1
      eBTAccountRow.MailAddress2 = deserQUALATIATran.ADDRESS_2
      eBTAccountRow.City = deserQUALATIATran.CITY
      eBTAccountRow.State = deserQUALATIATran.STATE
      If deserQUALATIATran.ZIP.Trim.Length <> 0 Then
        If IsNumeric(deserQUALATIATran.ZIP) Then
          eBTAccountRow.Zip = deserQUALATIATran.ZIP
        Else
          eBTAccountRow.Zip = CStr(0)
        End If
      Else
        eBTAccountRow.Zip = CStr(0)
      End If
      Dim dob As Date = Date.MinValue
      ' An all-zero DOB, or one shorter than eight characters, leaves the row's existing date
      ' alone. A slashed value is rebuilt as yyyyMMdd: 3/7/1985 12:00:00 AM drops the time, splits
      ' into 3, 7 and 1985, pads to 03 and 07, and becomes 19850307. Slashes are then inserted at
      ' positions 4 and 7, giving 1985/03/07 for TryParse; a value that still fails to parse
      ' leaves the date unchanged.
      If deserQUALATIATran.DOB <> "00000000" AndAlso deserQUALATIATran.DOB.Trim.Length >= 8 Then
        'dob may sometimes be in format M/D/YYYY - standardize to yyyyMMdd
        If deserQUALATIATran.DOB.Contains("/") Then
          deserQUALATIATran.DOB = deserQUALATIATran.DOB.Split(" "c)(0)
          Dim s() As String = deserQUALATIATran.DOB.Split("/"c)
          s(0) = s(0).PadLeft(2, "0"c)
          s(1) = s(1).PadLeft(2, "0"c)
          deserQUALATIATran.DOB = s(2) & s(0) & s(1)
        End If
        deserQUALATIATran.DOB = deserQUALATIATran.DOB.Insert(4, "/")
        deserQUALATIATran.DOB = deserQUALATIATran.DOB.Insert(7, "/")
        If Date.TryParse(deserQUALATIATran.DOB, dob) Then
          eBTAccountRow.DateOfBirth = dob
        End If
      End If
      If deserQUALATIATran.CARD_STATUS = QUALATIAValidCardStatus Then
        eBTAccountRow.CardNumber = deserQUALATIATran.CARD_NUMBER
      Else
        eBTAccountRow.CardNumber = ""
      End If
      eBTAccountRow.Clinic = deserQUALATIATran.CLINIC_ID
      eBTAccountRow.LanguageIndicator = deserQUALATIATran.LANGUAGE_IND
      eBTAccountRow.ComputerName = mComputerName
      ' HasQUALATIAAccount later reads this stored code to decide whether a processor account exists.
      eBTAccountRow.ReturnCode = deserQUALATIATran.RETURN_CODE
      ' The row is updated, and added if new, even when the return code is an error, so the
      ' dataset holds whatever the processor sent back.
      If AddRow Then
        ds.EBTAccount.AddEBTAccountRow(eBTAccountRow)
      End If

      'DT74 (Card disabled) and DT75 (Account History) return codes are accepted, and 0000 means success
      If deserQUALATIATran.RETURN_CODE <> "0000" And deserQUALATIATran.RETURN_CODE <> "DT74" And deserQUALATIATran.RETURN_CODE <> "DT75" Then
        ' Any other code loads the error code table into the outcome and records the code under
        ' 1000; for accepted codes the outcome is returned with no errors.
        qualatiaOutcome.LoadErrorCodes()
        qualatiaOutcome.AddError("1000", deserQUALATIATran.RETURN_CODE, "")
      End If


      Return qualatiaOutcome
    Finally
      ' Disposes the readers and closes the shared connection outside a transaction, also when
      ' parsing throws.
      If sr IsNot Nothing Then
        sr.Dispose()
      End If
      If xtr IsNot Nothing Then
        xtr.Close()
      End If
      'Close the db connection if outside a transaction
      If (Not DBHelper.inTransaction AndAlso _
                              DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try

  End Function

  ''' <summary>
  ''' Same lookup as GetPrimaryCardholderID but for either role; returns an empty string when the
  ''' row or its ID is missing.
  ''' </summary>
  Public Function GetSPIRITPCardholderID(ByVal householdAccountType As EBTHouseholdAccountActionCode) As String
    Dim stateWicId As String = String.Empty
    Dim eBTAccountRow As dsEBTHouseholdAccount.EBTAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(GetPriAltIndicator(householdAccountType))
    If Not eBTAccountRow Is Nothing Then
      If Not eBTAccountRow.IsSPIRITCardholderIDNull Then
        stateWicId = eBTAccountRow.SPIRITCardholderID
      End If
    End If
    Return stateWicId
  End Function

  Public Function CardDisabled(ByVal householdAccountType As EBTHouseholdAccountActionCode) As Boolean
    Dim disabled As Boolean = False
    ' Returns True only for a row whose access code is set and equals the disable value; a missing
    ' row or a null code counts as enabled.
    Dim eBTAccountRow As dsEBTHouseholdAccount.EBTAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(GetPriAltIndicator(householdAccountType))
    If Not eBTAccountRow Is Nothing Then
      If Not eBTAccountRow.IsCardholderAccessNull Then
        If eBTAccountRow.CardholderAccess = "5" Then
          disabled = True
        End If
      End If
    End If
    Return disabled
  End Function

  Public Function HasQUALATIAAccount(ByVal householdAccountType As EBTHouseholdAccountActionCode) As Boolean
    ' A missing row gives False, as do the two codes that mean no processor account; any other
    ' stored code, success or error, counts as an existing account.
    Dim eBTAccountRow As dsEBTHouseholdAccount.EBTAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(GetPriAltIndicator(householdAccountType))
    If Not eBTAccountRow Is Nothing Then
      'return false if a qualatia account doesn't exist
      If eBTAccountRow.ReturnCode = "DT74" OrElse eBTAccountRow.ReturnCode = "DT75" Then
        Return False
      End If
      Return True
    End If
    Return False
  End Function

  Public Sub SavePrimaryAlternateCardholderIDs()
    Dim PrimarySPIRITID As String = String.Empty
    Dim AlternateSPIRITID As String = String.Empty
    Dim HouseholdID As String = String.Empty
    Dim sb As New StringBuilder

    Try
      ' Looks up the primary row with the literal value of mPrimaryIndicator; the household ID is
      ' taken only when that row has a cardholder ID.
      Dim eBTAccountRow As dsEBTHouseholdAccount.EBTAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator("01")
      If Not eBTAccountRow Is Nothing Then
        If Not eBTAccountRow.IsSPIRITCardholderIDNull Then
          PrimarySPIRITID = eBTAccountRow.SPIRITCardholderID
          HouseholdID = eBTAccountRow.HouseholdID
        End If
      End If
      eBTAccountRow = ds.EBTAccount.FindByPrimaryAltIndicator(mAlternateIndicator)
      If Not eBTAccountRow Is Nothing Then
        If Not eBTAccountRow.IsSPIRITCardholderIDNull Then
          AlternateSPIRITID = eBTAccountRow.SPIRITCardholderID
        End If
      End If

      ' Nothing is written unless the primary has a cardholder ID. The alternate column is
      ' included only when the alternate has one, so a blank alternate ID leaves the stored value
      ' as it is. Apostrophes are doubled inside each quoted value, so A'B is sent as A''B.
      If PrimarySPIRITID.Trim.Length > 0 Then
        sb.Append("update dbo.HOUSEHOLD  " & vbCrLf)
        sb.Append("set EBTPRIMARYCARDHOLDERID = '" & PrimarySPIRITID.Replace("'", "''") & "' " & vbCrLf)
        If AlternateSPIRITID.Trim.Length > 0 Then
          sb.Append(",EBTALTERNATECARDHOLDERID = '" & AlternateSPIRITID.Replace("'", "''") & "' " & vbCrLf)
        End If
        sb.Append("where HOUSEHOLDID = '" & HouseholdID.Replace("'", "''") & "' " & vbCrLf)
        ' Runs the single UPDATE through DBHelper; the Finally block then closes the connection
        ' unless a transaction is open.
        DBHelper.ExecuteNonQuery(sb.ToString())
      End If

    Finally
      If (Not DBHelper.inTransaction AndAlso _
                  DBHelper.DatabaseConnection.State = ConnectionState.Open) Then
        DBHelper.DatabaseConnection.Close()
      End If
    End Try

  End Sub

#End Region

End Class
