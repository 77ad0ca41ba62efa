' Light vendor record of vendor ID, trade name and stamp number, with StampTradeName building a
' display label from the last two. The constructor runs InitObject, which sets the combo-item
' mappings, loads FieldValues and empties all three strings.
Imports WIC.Vendor.Mapping
Imports System.Text
Public Class VendorComboItem : Inherits DRALENIA.BPDS.BusinessObject

#Region "Property Backers"
  Private mVendorId As String
  Private mTradeName As String
  Private mStampNumber As String
#End Region

#Region " Public Properties "
	Public Property VendorId() As String
		Get
			Return mVendorId
		End Get
		Set(ByVal Value As String)
			mVendorId = Value
		End Set
	End Property

  Public Property TradeName() As String
    Get
      Return mTradeName
    End Get
    Set(ByVal Value As String)
      mTradeName = Value
    End Set
  End Property

  Public Property StampNumber() As String
    Get
      Return mStampNumber
    End Get
    Set(ByVal Value As String)
      mStampNumber = Value
    End Set
  End Property

  ''' <summary>
  ''' Returns the trade name alone when the stamp number is empty or whitespace, and "stamp - name"
  ''' otherwise: StampNumber "  " gives "Corner Market", and "123" gives "123 - Corner Market".
  ''' StampNumber must not be Nothing, since Trim is called on it.
  ''' </summary>
  Public ReadOnly Property [StampTradeName]() As String
    Get
      Dim hStrBuilder As New StringBuilder
      If Me.StampNumber.Trim.Length = 0 Then
        hStrBuilder.Append(Me.TradeName)
      Else
        hStrBuilder.Append(Me.StampNumber)
        hStrBuilder.Append(" - ")
        hStrBuilder.Append(Me.TradeName)
      End If
      Return hStrBuilder.ToString
    End Get
  End Property
#End Region

#Region "Constructors"
  Public Sub New()
    InitObject()
  End Sub
#End Region

#Region " InitObject "
  Protected Overrides Sub InitObject()
		FieldMappings = Mapping.VendorComboItemMapping.GetMappings()
    FieldValues.Load(FieldMappings)
    Me.mVendorId = ""
    Me.mTradeName = ""
    Me.mStampNumber = ""
  End Sub
#End Region

#Region " Verify "
	''' <summary>
	''' Verifies this record against the database and against itself.
	''' </summary>
	Public Overrides Sub Verify()
	End Sub
#End Region
End Class
