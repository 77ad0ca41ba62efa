' Holds one item of an issued benefit set as a plain data object whose fields are private backing
' fields behind public properties, plus a typed collection of such items. The constructor calls
' InitObject, which loads the field mappings into FieldValues and then resets most backing fields
' to empty strings, zeros or Date.MinValue. IsCurrent and IsFuture compare the stored first and
' last use dates against today's date at midnight. The collection class only adds a typed indexer
' over its base collection.
Imports DRALENIA.BPDS
Imports WIC.Common


''' <summary>
''' One food item in an issued benefit set, holding its category codes, quantities and validity
''' window. Field mapping comes from EBTFoodSetMapping.
''' </summary>
<Serializable()> _
Public Class EBTFoodSet
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Properties"

    Private mEBTISSUANCENBR As Integer
    Public Property EBTISSUANCENBR() As Integer
        Get
            Return mEBTISSUANCENBR
        End Get
        Set(ByVal Value As Integer)
            mEBTISSUANCENBR = Value
        End Set
    End Property

    Private mFOODINSTRUMENTSETID As Integer
    Public Property FOODINSTRUMENTSETID() As Integer
        Get
            Return mFOODINSTRUMENTSETID
        End Get
        Set(ByVal Value As Integer)
            mFOODINSTRUMENTSETID = Value
        End Set
    End Property

    ''' <summary>
    ''' The property is declared before its backing field. Member order inside a VB class has no
    ''' effect, so this property behaves like the others.
    ''' </summary>
    Public Property STATEWICID() As String
        Get
            Return mSTATEWICID
        End Get
        Set(ByVal Value As String)
            mSTATEWICID = Value
        End Set
    End Property
    Private mSTATEWICID As String

    Private mITEMQUANTITY As Decimal
    ''' <summary>
    ''' ITEMQUANTITY is Decimal while ConversionQty is Integer, so only the item quantity can hold a
    ''' fractional amount.
    ''' </summary>
    Public Property ITEMQUANTITY() As Decimal
        Get
            Return mITEMQUANTITY
        End Get
        Set(ByVal Value As Decimal)
            mITEMQUANTITY = Value
        End Set
    End Property

    Private mFOODITEMID As Integer
    Public Property FOODITEMID() As Integer
        Get
            Return mFOODITEMID
        End Get
        Set(ByVal Value As Integer)
            mFOODITEMID = Value
        End Set
    End Property

    Private mConversionQty As Integer
    Public Property ConversionQty() As Integer
        Get
            Return mConversionQty
        End Get
        Set(ByVal Value As Integer)
            mConversionQty = Value
        End Set
    End Property

    Private mLINKAGETYPE As String
    Public Property LINKAGETYPE() As String
        Get
            Return mLINKAGETYPE
        End Get
        Set(ByVal Value As String)
            mLINKAGETYPE = Value
        End Set
    End Property

    Private mLINKEDDISTRIBUTIONITEMID As Integer
    Public Property LINKEDDISTRIBUTIONITEMID() As Integer
        Get
            Return mLINKEDDISTRIBUTIONITEMID
        End Get
        Set(ByVal Value As Integer)
            mLINKEDDISTRIBUTIONITEMID = Value
        End Set
    End Property

    Private mCONVERSIONFACTOR As Integer
    Public Property CONVERSIONFACTOR() As Integer
        Get
            Return mCONVERSIONFACTOR
        End Get
        Set(ByVal Value As Integer)
            mCONVERSIONFACTOR = Value
        End Set
    End Property

    Private mBASEFOODCATEGORYID As String
    Public Property BASEFOODCATEGORYID() As String
        Get
            Return mBASEFOODCATEGORYID
        End Get
        Set(ByVal Value As String)
            mBASEFOODCATEGORYID = Value
        End Set
    End Property

    Private mDESCRIPTION As String
    Public Property DESCRIPTION() As String
        Get
            Return mDESCRIPTION
        End Get
        Set(ByVal Value As String)
            mDESCRIPTION = Value
        End Set
    End Property

    Private mCONTAINERFORMULATIONUNITS As Integer
    Public Property CONTAINERFORMULATIONUNITS() As Integer
        Get
            Return mCONTAINERFORMULATIONUNITS
        End Get
        Set(ByVal Value As Integer)
            mCONTAINERFORMULATIONUNITS = Value
        End Set
    End Property

    Private mFORMULAYIELD As Integer
    Public Property FORMULAYIELD() As Integer
        Get
            Return mFORMULAYIELD
        End Get
        Set(ByVal Value As Integer)
            mFORMULAYIELD = Value
        End Set
    End Property

    Private mFOODCATEGORYCD As String
    Public Property FOODCATEGORYCD() As String
        Get
            Return mFOODCATEGORYCD
        End Get
        Set(ByVal Value As String)
            mFOODCATEGORYCD = Value
        End Set
    End Property
    ''' <summary>
    ''' The two codes are joined with no separator. For example, category "02" and subcategory "001"
    ''' give "02001".
    ''' </summary>
    Public ReadOnly Property FoodCatSubCat() As String
        Get
            ' VB's & treats a Nothing operand as an empty string, so an unset subcategory yields
            ' the category alone, for example "02". The join is not reversible: "0" with "2001"
            ' and "02" with "001" both give "02001".
            Return mFOODCATEGORYCD & mFOODSUBCATEGORYCD
        End Get
    End Property

    Private mFOODSUBCATEGORYCD As String
    Public Property FOODSUBCATEGORYCD() As String
        Get
            Return mFOODSUBCATEGORYCD
        End Get
        Set(ByVal Value As String)
            mFOODSUBCATEGORYCD = Value
        End Set
    End Property

    Private mEBTCATSUBCATUNITCONVERSION As Integer
    Public Property EBTCATSUBCATUNITCONVERSION() As Integer
        Get
            Return mEBTCATSUBCATUNITCONVERSION
        End Get
        Set(ByVal Value As Integer)
            mEBTCATSUBCATUNITCONVERSION = Value
        End Set
    End Property

    ''' <summary>
    ''' FIRSTUSEDATE and LASTUSEDATE drive IsCurrent and IsFuture.
    ''' </summary>
    Private mFIRSTUSEDATE As Date
    Public Property FIRSTUSEDATE() As Date
        Get
            Return mFIRSTUSEDATE
        End Get
        Set(ByVal Value As Date)
            mFIRSTUSEDATE = Value
        End Set
    End Property

    Private mLASTUSEDATE As Date
    Public Property LASTUSEDATE() As Date
        Get
            Return mLASTUSEDATE
        End Get
        Set(ByVal Value As Date)
            mLASTUSEDATE = Value
        End Set
    End Property

    Private mPrescriptionDate As Date
    Public Property PrescriptionDate() As Date
        Get
            Return mPrescriptionDate
        End Get
        Set(ByVal Value As Date)
            mPrescriptionDate = Value
        End Set
    End Property

    Private mRxWicStatus As String
    Public Property RxWicStatus() As String
        Get
            Return mRxWicStatus
        End Get
        Set(ByVal Value As String)
            mRxWicStatus = Value
        End Set
    End Property

    Private mFOODSUBCATDESCRIPTION As String
    Public Property FOODSUBCATDESCRIPTION() As String
        Get
            Return mFOODSUBCATDESCRIPTION
        End Get
        Set(ByVal Value As String)
            mFOODSUBCATDESCRIPTION = Value
        End Set
    End Property

    Private mDISTRIBUTIONITEMID As Integer
    Public Property DISTRIBUTIONITEMID() As Integer
        Get
            Return mDISTRIBUTIONITEMID
        End Get
        Set(ByVal Value As Integer)
            mDISTRIBUTIONITEMID = Value
        End Set
    End Property

    Private mFOODINSTRUMENTID As Integer
    Public Property FOODINSTRUMENTID() As Integer
        Get
            Return mFOODINSTRUMENTID
        End Get
        Set(ByVal Value As Integer)
            mFOODINSTRUMENTID = Value
        End Set
    End Property
    Private mSerialNo As String
    Public Property SERIALNO() As String
        Get
            Return mSerialNo
        End Get
        Set(ByVal Value As String)
            mSerialNo = Value
        End Set
    End Property

    Private msumQty As Decimal
    ''' <summary>
    ''' msumQty is left out of InitObject, so SumQty starts at 0 only because that is the Decimal
    ''' default.
    ''' </summary>
    Public Property SumQty() As Decimal
        Get
            Return msumQty
        End Get
        Set(ByVal Value As Decimal)
            msumQty = Value
        End Set
    End Property

    Private mDELIVERYSYSTEMTYPE As String
    ''' <summary>
    ''' mDELIVERYSYSTEMTYPE is not reset in InitObject, so on a new object DELIVERYSYSTEMTYPE
    ''' returns Nothing rather than "" until it is assigned. Callers that compare or concatenate it
    ''' should allow for that.
    ''' </summary>
    Public Property DELIVERYSYSTEMTYPE() As String
        Get
            Return mDELIVERYSYSTEMTYPE
        End Get
        Set(ByVal Value As String)
            mDELIVERYSYSTEMTYPE = Value
        End Set
    End Property

    Private mVoidedDate As Date
    Public Property VoidedDate() As Date
        Get
            Return mVoidedDate
        End Get
        Set(ByVal Value As Date)
            mVoidedDate = Value
        End Set
    End Property

    Private mDSPrice As Decimal
    Public Property DSPrice() As Decimal
        Get
            Return mDSPrice
        End Get
        Set(ByVal Value As Decimal)
            mDSPrice = Value
        End Set
    End Property

#End Region

#Region "Constructors"

    ''' <summary>
    ''' The base constructor runs first, then InitObject fills in the mappings and defaults. Any
    ''' code in the base constructor therefore sees the fields before they are reset.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitObject()
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Mappings are loaded before the fields are reset. SumQty is not reset here and keeps the
    ''' Decimal default of 0.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Load is passed the FieldMappings value just assigned, so the assignment has to stay
        ' ahead of the Load call. GetMappings is called again for each new object.
        FieldMappings = WIC.FoodInstruments.Mapping.EBTFoodSetMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mEBTISSUANCENBR = 0
        mFOODINSTRUMENTSETID = 0
        mSTATEWICID = ""
        mITEMQUANTITY = 0
        mFOODITEMID = 0
        mConversionQty = 0
        mLINKAGETYPE = ""
        mLINKEDDISTRIBUTIONITEMID = 0
        mCONVERSIONFACTOR = 0
        mBASEFOODCATEGORYID = ""
        mDESCRIPTION = ""
        mCONTAINERFORMULATIONUNITS = 0
        mFORMULAYIELD = 0
        mFOODCATEGORYCD = ""
        mFOODSUBCATEGORYCD = ""
        mEBTCATSUBCATUNITCONVERSION = 0
        ' Nothing for a Date is Date.MinValue, so an unset date compares earlier than any real
        ' date.
        mFIRSTUSEDATE = Nothing
        mLASTUSEDATE = Nothing
        mPrescriptionDate = Nothing
        mRxWicStatus = ""
        mFOODSUBCATDESCRIPTION = ""
        mDISTRIBUTIONITEMID = 0
        mFOODINSTRUMENTID = 0
        mSerialNo = ""
        mVoidedDate = Nothing
        mDSPrice = 0
    End Sub

    ''' <summary>
    ''' The override is empty, so Verify runs no checks for this type.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

    ''' <summary>
    ''' True when today falls between FIRSTUSEDATE and LASTUSEDATE, both ends inclusive. Date.Today
    ''' is midnight. A set whose last use date is today, with any time of day, is still current. A
    ''' first use date later than midnight today makes it not yet current. An unset LASTUSEDATE
    ''' makes this False.
    ''' </summary>
    Public Function IsCurrent() As Boolean
        Dim toReturn As Boolean = False

        ' Suppose the first use date is three days ago at 09:00 and the last use date is today at
        ' 00:00. Both comparisons pass and the result is True. The next day the last use date is
        ' earlier than Date.Today, so the result is False. And does not short-circuit, so both
        ' comparisons are always evaluated.
        If Me.mFIRSTUSEDATE <= Date.Today And Me.mLASTUSEDATE >= Date.Today Then toReturn = True

        Return toReturn
    End Function

    ''' <summary>
    ''' Only the start date is checked. An unset FIRSTUSEDATE returns False.
    ''' </summary>
    Public Function IsFuture() As Boolean
        ' Today here is the same midnight value as Date.Today in IsCurrent. A first use date of
        ' today at 08:00 is later than midnight, so IsFuture returns True and IsCurrent returns
        ' False. IsFuture needs the first use date to be after today and IsCurrent needs it on or
        ' before today, so the two never both return True for the same object.
        If Me.mFIRSTUSEDATE > Today Then Return True
        Return False
    End Function


#End Region

End Class

''' <summary>
''' Typed collection of EBTFoodSet items. Item casts each element, so an element of another type
''' throws InvalidCastException on access.
''' </summary>
Public Class EBTFoodSets
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region "Properties"
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As EBTFoodSet
        Get
            ' Shadows hides the base indexer only when the object is reached through an
            ' EBTFoodSets reference. Code holding a BusinessObjectCollection reference gets the
            ' base Item and must cast the result itself.
            Return CType(MyBase.Item(index), EBTFoodSet)
        End Get
    End Property

#End Region

End Class
