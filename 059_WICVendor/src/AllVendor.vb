''' <summary>
''' Stores one vendor's identifier and trade name as a BPDS business object and derives a display
''' label that adds the identifier to the name. The constructor runs InitObject, which assigns the
''' AllVendorMapping field list, loads FieldValues from it and blanks both fields. VendorNames wraps
''' the base collection so that its indexer returns VendorName items.
''' </summary>
Public Class VendorName
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Properties"
    Private mVendorId As String
    Public Property VendorId() As String
        Get
            Return Me.mVendorId
        End Get
        Set(ByVal Value As String)
            Me.mVendorId = Value
        End Set
    End Property

    Private mTradeName As String
    Public Property TradeName() As String
        Get
            Return Me.mTradeName
        End Get
        Set(ByVal Value As String)
            Me.mTradeName = Value
        End Set
    End Property

    Public ReadOnly Property UniqueTradeName() As String
        Get
            ' Prefixing String.Empty turns a Nothing field into "", so Trim and the checks below
            ' never see Nothing. The id is not trimmed.
            Dim lTradeName As String = Trim(String.Empty & Me.mTradeName)
            Dim lVendorId As String = String.Empty & Me.mVendorId
            ' Example: trade name " Main St Grocery " with id "512" gives "Main St Grocery (512)".
            ' An id of "" or "0", or a blank name, returns the trimmed name alone.
            If lVendorId <> String.Empty AndAlso lVendorId <> "0" Then
                If lTradeName <> String.Empty Then
                    Return lTradeName & " (" & lVendorId & ")"
                Else
                    Return lTradeName
                End If
            Else
                Return lTradeName
            End If
        End Get
    End Property


#End Region

#Region " Public Methods "

    Public Overrides Function ToString() As String

        ' Returns the raw TradeName, untrimmed and without the id suffix that UniqueTradeName
        ' adds.
        Return Me.TradeName

    End Function

#End Region

#Region " Base Overrides "

    Public Sub New()
        MyBase.New()
        Me.InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        Me.FieldMappings = Mapping.AllVendorMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)
        Me.mVendorId = ""
        Me.mTradeName = ""
    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region
End Class


Public Class VendorNames
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As VendorName
        Get
            Return CType(MyBase.Item(index), VendorName)
        End Get
        Set(ByVal Value As VendorName)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
