' Represents one quantity of a distribution item assigned to a food instrument type, plus audit
' stamps, and builds SQL insert text for the FoodInstrumentTypeItem table. The constructor runs
' InitObject, which loads the mappings and resets the code and user ids to empty strings, the id
' and quantity to 0, and the dates to DateTime.MinValue. CreateInsert reads the current property
' values. It writes empty user ids and MinValue dates as NULL, while the code, item id and
' quantity are always written.
Imports WIC.FoodInstruments.Mapping

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Public Class FoodInstrumentTypeItem
    Inherits BusinessObject


#Region " Private Data Members "

    Private mFoodInstrumentTypeCode As String
    Private mDistributionItemId As Integer
    Private mQuantity As Decimal
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

#End Region

#Region " Public Properties "

    Public Property FoodInstrumentTypeCode() As String
        Get
            Return mFoodInstrumentTypeCode
        End Get
        Set(ByVal Value As String)
            mFoodInstrumentTypeCode = Value
        End Set
    End Property

    Public Property DistributionItemId() As Integer
        Get
            Return mDistributionItemId
        End Get
        Set(ByVal Value As Integer)
            mDistributionItemId = Value
        End Set
    End Property

    Public Property Quantity() As Decimal
        Get
            Return mQuantity
        End Get
        Set(ByVal Value As Decimal)
            mQuantity = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

#End Region

#Region " Constructors "

    Public Sub New()
        InitObject()
    End Sub

#End Region

#Region " Private Methods "
#End Region

#Region " Protected Methods "
    Protected Overrides Sub InitObject()
        FieldMappings = FoodInstrumentTypeItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mFoodInstrumentTypeCode = ""
        mDistributionItemId = 0
        mQuantity = Nothing
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing

    End Sub
#End Region
#Region " Public Methods "
    Public Overrides Sub Verify()

    End Sub

    Public Function CreateInsert() As String
        ' The column order here must match the order of the values appended below: code, item id,
        ' quantity, then the four audit values.
        Dim sql As String = " Insert into FoodInstrumentTypeItem (FoodInstrumentType, DistributionItemID,  Quantity, CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM) "
        ' The item id and quantity go in unquoted as numbers. The quantity uses the invariant
        ' culture, so 2.5 is written as 2.5 even where the current culture uses a comma. A
        ' quantity of 0 is written as 0, never NULL.
        sql = sql & " values ( '" & Replace(FoodInstrumentTypeCode, "'", "''") & "', " & DistributionItemId & ", " & Quantity.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        If CreateUserId = "" Then
            sql = sql + "NULL, "
        Else
            sql = sql + "'" + Replace(CreateUserId, "'", "''") + "', "
        End If
        ' Comparing a DateTime to Nothing tests for DateTime.MinValue, the value InitObject leaves
        ' in place when no date was set.
        If CreateDate = Nothing Then
            sql = sql + "NULL, "

        Else
            ' Unlike the quantity, dates use the current culture's default format.
            sql = sql + "'" + CreateDate.ToString + "', "
        End If
        If ModifyUserId = "" Then
            sql = sql + "NULL, "
        Else
            sql = sql + "'" + Replace(ModifyUserId, "'", "''") + "', "
        End If
        If ModifyDate = Nothing Then
            sql = sql + "NULL "
        Else
            sql = sql + "'" + ModifyDate.ToString + "' "
        End If
        sql = sql + ") "
        Return sql
    End Function

#End Region
#Region " Reflection Seed "
#End Region
End Class
