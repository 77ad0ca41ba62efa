' Record of one email address with a creation time, bound to VQSUNDELIVEREDEMAIL through
' UndeliveredEmailMapping. The constructor's InitObject installs a fresh mapping set and loads
' FieldValues from it. It then resets the id to 0, the address to an empty string and the time to
' the default Date.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

<Serializable()> _
Public Class UndeliveredEmail

   Inherits BusinessObject

#Region " Properties "

   Private mEmailAddressId As Integer
   Private mEmailAddress As String
   ''' <summary>
   ''' Maps to the column CREATEDDTTM.
   ''' </summary>
   Private mDttmCreated As Date

   Public Property EmailAddressId() As Integer
      Get
         Return mEmailAddressId
      End Get
      Set(ByVal Value As Integer)
         mEmailAddressId = Value
      End Set
   End Property

   Public Property EmailAddress() As String
      Get
         Return mEmailAddress
      End Get
      Set(ByVal Value As String)
         mEmailAddress = Value
      End Set
   End Property

   Public Property DttmCreated() As Date
      Get
         Return mDttmCreated
      End Get
      Set(ByVal Value As Date)
         mDttmCreated = Value
      End Set
   End Property

#End Region

#Region " Construction "

   Public Sub New()

      InitObject()

   End Sub

#End Region

#Region " InitObject "

   Protected Overrides Sub InitObject()

      ' The mappings must be assigned before FieldValues.Load, which receives them.
      FieldMappings = UndeliveredEmailMapping.GetMappings()
      FieldValues.Load(FieldMappings)
   mEmailAddressId = 0
   mEmailAddress = ""
   mDttmCreated = Nothing

   End Sub

#End Region

#Region " Verify "

   Public Overrides Sub Verify()
   End Sub

#End Region

End Class
