' Holds how one merge item is delivered: the receipt mode, a printer name and tray kind, fax and
' e-mail URLs, a from address and an output path. It has plain get/set properties and a copy
' constructor, and MailMergeItem copies it through that constructor.
Imports Microsoft.Office.Interop

Namespace Global.WIC.MailMerge
Public Class MailMergeMedium

  ''' <summary>
  ''' Aliases share numeric values, so a field holding Printer compares equal to Print and None
  ''' equals Unknown. Turning a value back into a name cannot tell an alias from the name it copies.
  ''' </summary>
  Public Enum ReceiptModeEnum

    None = 0
    Email = 1
    Fax = 2
    Mail = 3
    Printer = 4
    ' Names used by the vendor letter forms: Unknown is None and Print is Printer; Pickup has
    ' no declared counterpart and gets a value of its own.
    Unknown = None
    Print = Printer
    Pickup = 5

  End Enum

  ''' <summary>
  ''' Defaults to None, because enum fields start at 0.
  ''' </summary>
  Private mReceiptMode As ReceiptModeEnum
  Private mPrinterName As String
  Private mPrinterTrayKind As Int32
  Private mFaxURL As String
  Private mEmailURL As String
  Private mFromEmailAddress As String
  Private mOutputPath As String

  Public Sub New()
    'Do nothing.
  End Sub

  ''' <summary>
  ''' Reads the source's private fields directly, which is allowed within the same class. Prefixing
  ''' "" turns a Nothing string into an empty string, so the copy never holds Nothing strings even
  ''' when the source did.
  ''' </summary>
  Public Sub New(ObjectToCopy As MailMergeMedium)

    If ObjectToCopy IsNot Nothing Then

      'Copy any properties necessary
      Me.mReceiptMode = ObjectToCopy.mReceiptMode
      Me.mPrinterName = String.Copy("" + ObjectToCopy.mPrinterName)
      Me.mPrinterTrayKind = ObjectToCopy.mPrinterTrayKind
      Me.mFaxURL = String.Copy("" + ObjectToCopy.mFaxURL)
      Me.mEmailURL = String.Copy("" + ObjectToCopy.mEmailURL)
      Me.mFromEmailAddress = String.Copy("" + ObjectToCopy.mFromEmailAddress)
      Me.mOutputPath = String.Copy("" + ObjectToCopy.mOutputPath)

    End If

  End Sub

  Public Property ReceiptMode() As ReceiptModeEnum

    Get
      Return mReceiptMode
    End Get

    Set(ByVal Value As ReceiptModeEnum)
      Me.mReceiptMode = Value
    End Set

  End Property

  Public Property PrinterName() As String

    Get
      Return mPrinterName
    End Get

    Set(ByVal Value As String)
      Me.mPrinterName = Value
    End Set

  End Property

  Public Property PrinterTrayKind() As Int32

    Get
      Return mPrinterTrayKind
    End Get

    Set(ByVal Value As Int32)
      Me.mPrinterTrayKind = Value
    End Set

  End Property

  Public Property FaxURL() As String

    Get
      Return mFaxURL
    End Get

    Set(ByVal Value As String)
      Me.mFaxURL = Value
    End Set

  End Property


  Public Property EmailURL() As String

    Get
      Return mEmailURL
    End Get

    Set(ByVal Value As String)
      Me.mEmailURL = Value
    End Set

  End Property

  Public Property FromEmailAddress() As String

    Get
      Return mFromEmailAddress
    End Get

    Set(ByVal Value As String)
      Me.mFromEmailAddress = Value
    End Set

  End Property

  Public Property OutputPath() As String

    Get
      Return mOutputPath
    End Get

    Set(ByVal Value As String)
      Me.mOutputPath = Value
    End Set

  End Property

End Class
End Namespace
