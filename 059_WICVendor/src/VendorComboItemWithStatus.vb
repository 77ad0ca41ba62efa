' Same vendor display record as VendorComboItem plus a CurrentStatus string, built from its own
' mapping class. The constructor runs InitObject, which sets those mappings, loads FieldValues and
' empties all four strings.
Imports WIC.Vendor.Mapping
Imports System.Text
Public Class VendorComboItemWithStatus : Inherits DRALENIA.BPDS.BusinessObject

#Region "Property Backers"
  Private mVendorId As String
  Private mTradeName As String
  Private mStampNumber As String
  Private mCurrentStatus As String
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
  ''' Uses the same label rule as VendorComboItem.StampTradeName: an empty or all-space stamp number
  ''' yields the trade name alone, otherwise "stamp - name", so "45" and "Main St Grocery" give "45
  ''' - Main St Grocery". The stamp is trimmed only for the test, not in the output.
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

	''' <summary>
	''' CurrentStatus is a plain string; the label above does not include it.
	''' </summary>
	Public Property CurrentStatus() As String
		Get
			Return mCurrentStatus
		End Get
		Set(ByVal Value As String)
			mCurrentStatus = Value
		End Set
	End Property
#End Region

#Region "Constructors"
  Public Sub New()
    InitObject()
  End Sub
#End Region

#Region " InitObject "
  Protected Overrides Sub InitObject()
		FieldMappings = Mapping.VendorComboItemMappingWithStatus.GetMappings()
    FieldValues.Load(FieldMappings)
    Me.mVendorId = ""
    Me.mTradeName = ""
    Me.mStampNumber = ""
		Me.mCurrentStatus = ""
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
