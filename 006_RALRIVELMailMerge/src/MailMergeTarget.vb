' Holds the contact details of one merge party, used as either sender or recipient: name parts,
' postal address, fax number and e-mail. Setting DisplayName clears the individual name parts, so
' the order of assignment matters. MailMergeItem reads the e-mail, display name and fax fields to
' build mail and fax documents.
Namespace Global.WIC.MailMerge
Public Class MailMergeTarget

  ''' <summary>
  ''' Members take the implicit values 0 to 6, so an alias shares its original's value; PrimaryState
  ''' and ST are both 5. UserName has no alias.
  ''' </summary>
  Public Enum AddressFields

    DisplayName
    UserName
    AddressLine1
    AddressLine2
    City
    ST
    ZipCode
    ' Names used by the vendor letter forms for the primary address.
    PrimaryName = DisplayName
    PrimaryLine1 = AddressLine1
    PrimaryLine2 = AddressLine2
    PrimaryCity = City
    PrimaryState = ST
    PrimaryZipCode = ZipCode

  End Enum

  Private mDisplayName As String
  Private mSalutation As String
  Private mTitle As String
  Private mFirstName As String
  Private mLastName As String
  Private mAddressLine1 As String
  Private mAddressLine2 As String
  Private mCity As String
  ''' <summary>
  ''' Backs the ST property; mZip backs ZipCode and mEmail backs RalrivelContactEmail.
  ''' </summary>
  Private mState As String
  Private mZip As String
  Private mFaxNumber As String
  Private mEmail As String

  Public Sub New()
    'Do nothing.
  End Sub

  ''' <summary>
  ''' DisplayName is copied first because its setter blanks Salutation, Title, FirstName and
  ''' LastName; copying it last would wipe the name parts just copied. Prefixing "" turns Nothing
  ''' into an empty string in the copy.
  ''' </summary>
  Public Sub New(ObjectToCopy As MailMergeTarget)

    If ObjectToCopy IsNot Nothing Then

      'Copy any properties necessary
      Me.DisplayName = String.Copy("" + ObjectToCopy.DisplayName)
      Me.Salutation = String.Copy("" + ObjectToCopy.Salutation)
      Me.Title = String.Copy("" + ObjectToCopy.Title)
      Me.FirstName = String.Copy("" + ObjectToCopy.FirstName)
      Me.LastName = String.Copy("" + ObjectToCopy.LastName)
      Me.AddressLine1 = String.Copy("" + ObjectToCopy.AddressLine1)
      Me.AddressLine2 = String.Copy("" + ObjectToCopy.AddressLine2)
      Me.City = String.Copy("" + ObjectToCopy.City)
      Me.ST = String.Copy("" + ObjectToCopy.ST)
      Me.ZipCode = String.Copy("" + ObjectToCopy.ZipCode)
      Me.FaxNumber = String.Copy("" + ObjectToCopy.FaxNumber)
      Me.RalrivelContactEmail = String.Copy("" + ObjectToCopy.RalrivelContactEmail)

    End If

  End Sub

  Public Property DisplayName() As String

    Get
      Return mDisplayName
    End Get

    Set(ByVal Value As String)

      ' Example: with FirstName set to "Ann", assigning DisplayName "Ann Lee" leaves FirstName
      ' empty. Name parts survive only if they are set after DisplayName.
      Me.mDisplayName = Value
      Me.Salutation = String.Empty  'Don't allow us to use the other fields
      Me.Title = String.Empty
      Me.FirstName = String.Empty
      Me.LastName = String.Empty

    End Set

  End Property

  Public Property Salutation() As String

    Get
      Return mSalutation
    End Get

    Set(ByVal Value As String)
      Me.mSalutation = Value
    End Set

  End Property

  Public Property Title() As String

    Get
      Return mTitle
    End Get

    Set(ByVal Value As String)
      Me.mTitle = Value
    End Set

  End Property

  Public Property FirstName() As String

    Get
      Return mFirstName
    End Get

    Set(ByVal Value As String)
      Me.mFirstName = Value
    End Set

  End Property

  Public Property LastName() As String

    Get
      Return mLastName
    End Get

    Set(ByVal Value As String)
      Me.mLastName = Value
    End Set

  End Property

  Public Property AddressLine1() As String

    Get
      Return mAddressLine1
    End Get

    Set(ByVal Value As String)
      Me.mAddressLine1 = Value
    End Set

  End Property

  Public Property AddressLine2() As String

    Get
      Return mAddressLine2
    End Get

    Set(ByVal Value As String)
      Me.mAddressLine2 = Value
    End Set

  End Property

  Public Property City() As String

    Get
      Return mCity
    End Get

    Set(ByVal Value As String)
      Me.mCity = Value
    End Set

  End Property

  Public Property ST() As String

    Get
      Return mState
    End Get

    Set(ByVal Value As String)
      Me.mState = Value
    End Set

  End Property

  Public Property ZipCode() As String

    Get
      Return mZip
    End Get

    Set(ByVal Value As String)
      Me.mZip = Value
    End Set

  End Property

  Public Property FaxNumber() As String

    Get
      Return mFaxNumber
    End Get

    Set(ByVal Value As String)
      Me.mFaxNumber = Value
    End Set

  End Property

  ''' <summary>
  ''' This address feeds MailAddress for mail and the receipt and sender e-mail for fax in
  ''' MailMergeItem. A copy stores an empty string here when the source had Nothing.
  ''' </summary>
  Public Property RalrivelContactEmail() As String

    Get
      Return mEmail
    End Get

    Set(ByVal Value As String)
      Me.mEmail = Value
    End Set

  End Property

End Class
End Namespace
