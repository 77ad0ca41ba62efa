' Represents one food instrument within a compliance buy and turns it into an SQL INSERT
' statement. The constructor calls InitObject, which loads the ComplianceBuyFIMapping field
' mappings into FieldValues and sets the backing fields to 0, an empty string or Nothing.
' CreateInsert builds the same eleven-column insert for either EBTPENDING_COMPLIANCEBUYFI or
' ComplianceBuyFI, writing values into the text as literals. Each Sql4 helper returns a literal
' followed by a comma and space, so calls can be chained in column order. EducationalBuy and
' UpdateRecordCode are not written by the insert.
Imports DRALENIA.BPDS

Public Class ComplianceBuyFI : Inherits BusinessObject

#Region "Properties"

    Private mComplianceBuyFIId As Integer
    Private mComplianceBuyId As Integer
    Private mFoodInstrumentId As Integer
    Private mVendorId As String
    Private mProgramCode As String
    Private mDeliverySystemType As String
    Private mSerialNo As String
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    Private mFoodPrescriptions As FoodPrescriptions
    Private mEducationalBuy As String

    Public Property ComplianceBuyFIId() As Integer
        Get
            Return mComplianceBuyFIId
        End Get
        Set(ByVal value As Integer)
            mComplianceBuyFIId = value
        End Set
    End Property

    Public Property ComplianceBuyId() As Integer
        Get
            Return mComplianceBuyId
        End Get
        Set(ByVal value As Integer)
            mComplianceBuyId = value
        End Set
    End Property

    Public Property FoodInstrumentId() As Integer
        Get
            Return mFoodInstrumentId
        End Get

        Set(ByVal value As Integer)
            mFoodInstrumentId = value
        End Set
    End Property

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal value As String)
            mVendorId = value
        End Set
    End Property

    Public Property ProgramCode() As String
        Get
            Return mProgramCode
        End Get
        Set(ByVal value As String)
            mProgramCode = value
        End Set
    End Property

    Public Property DeliverySystemType() As String
        Get
            Return mDeliverySystemType
        End Get
        Set(ByVal value As String)
            mDeliverySystemType = value
        End Set
    End Property

    Public Property SerialNo() As String
        Get
            Return mSerialNo
        End Get
        Set(ByVal value As String)
            mSerialNo = value
        End Set
    End Property

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal value As String)
            mUpdateRecordCode = value
        End Set
    End Property

    Public Property EducationalBuy() As String

        Get
            Return mEducationalBuy
        End Get

        Set(ByVal value As String)
            mEducationalBuy = value
        End Set
    End Property
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As Date)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As Date)
            mModifyDate = value
        End Set
    End Property

#End Region

#Region "Initialize"

    ''' <summary>
    ''' Calls InitObject after the base constructor, so the mappings and defaults are set when the
    ''' object is returned.
    ''' </summary>
    Public Sub New()

        'Call base class constructor
        MyBase.New()

        'Initialize values
        Call InitObject()
    End Sub

    Protected Overrides Sub InitObject()

        'Set field mappings
        FieldMappings = Mapping.ComplianceBuyFIMapping.GetMappings()
        ' The field values are built from the mappings just assigned, so this must follow that
        ' assignment.
        FieldValues.Load(FieldMappings)

        'Provide initial values (if any)
        mComplianceBuyFIId = 0
        mComplianceBuyId = 0
        mVendorId = ""
        mProgramCode = ""

        mComplianceBuyFIId = 0
        mComplianceBuyId = 0
        mFoodInstrumentId = 0
        mVendorId = ""
        mProgramCode = ""
        mDeliverySystemType = ""
        mSerialNo = ""
        mUpdateRecordCode = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        mEducationalBuy = ""

    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region

#Region "Database Processing"

    ''' <summary>
    ''' Returns SQL text only and does not run it. IsTempEBTSave selects the pending table. Both
    ''' branches end after SerialNo with ", " so the optional columns can follow in the order of the
    ''' column list.
    ''' </summary>
    Public Function CreateInsert(Optional ByVal IsTempEBTSave As Boolean = False) As String

        Dim aSQL As String = ""

        ' The two branches differ only in the table name. The numeric IDs are written as they are,
        ' and the three text columns have single quotes doubled, so a'b becomes 'a''b'.
        If IsTempEBTSave Then
            ' Build an insert SQL statement's for the object's properties.
            aSQL = _
                " INSERT INTO EBTPENDING_COMPLIANCEBUYFI" & _
                " (ComplianceBuyFIID" & _
                ", ComplianceBuyID" & _
                ", FoodinstrumentID" & _
                ", ProgramCode" & _
                ", DeliverySystemType" & _
                ", SerialNo" & _
                ",vendorid" & _
                ",  CreateUserId" & _
                ", CreateDtTm" & _
                ", ModifyUserId" & _
                ", ModifyDtTm" & _
                ") values ( " & ComplianceBuyFIId & _
                ", " & ComplianceBuyId & _
                "," & FoodInstrumentId & _
                ", '" & Replace(ProgramCode, "'", "''") & "'" & _
                ", '" & Replace(deliverysystemtype, "'", "''") & "'" & _
                ", '" & Replace(serialno, "'", "''") & "'" & _
                ", "


        Else
            ' Build an insert SQL statement's for the object's properties.
            aSQL = _
                " INSERT INTO ComplianceBuyFI" & _
                " (ComplianceBuyFIID" & _
                ", ComplianceBuyID" & _
                ", FoodinstrumentID" & _
                ", ProgramCode" & _
                ", DeliverySystemType" & _
                ", SerialNo" & _
                ",vendorid" & _
                ",  CreateUserId" & _
                ", CreateDtTm" & _
                ", ModifyUserId" & _
                ", ModifyDtTm" & _
                ") values ( " & ComplianceBuyFIId & _
                ", " & ComplianceBuyId & _
                "," & FoodInstrumentId & _
                ", '" & Replace(ProgramCode, "'", "''") & "'" & _
                ", '" & Replace(deliverysystemtype, "'", "''") & "'" & _
                ", '" & Replace(serialno, "'", "''") & "'" & _
                ", "

        End If
        ' VB's = treats Nothing as equal to "", so a Nothing VendorId also becomes NULL. Each
        ' branch adds its own trailing separator.
        If VendorId = "" Then
            aSQL = aSQL & "NULL, "
        Else
            aSQL = aSQL & Sql4String(VendorId)
        End If

        If CreateUserId = "" Then
            aSQL = aSQL & "NULL, "
        Else
            aSQL = aSQL & Sql4String(CreateUserId)
        End If

        ' A Date can't be null; Nothing here means DateTime.MinValue, which is written as NULL.
        If CreateDate = Nothing Then
            aSQL = aSQL & "NULL, "
        Else
            aSQL = aSQL & Sql4DateTime(CreateDate)
        End If

        If ModifyUserId = "" Then
            aSQL = aSQL & "NULL, "
        Else
            aSQL = aSQL & Sql4String(ModifyUserId)
        End If

        ' ModifyDtTm is the last column, so this branch writes no comma. The date is quoted using
        ' Date.ToString's current-culture format, as Sql4DateTime does.
        If ModifyDate = Nothing Then
            aSQL = aSQL & "NULL  "
        Else
            aSQL = aSQL & "'" & ModifyDate.ToString & "' "
        End If

        'Finish the SQL statement
        aSQL = aSQL & ") "

        'Return results
        Return aSQL
    End Function
    ''' <summary>
    ''' Treats 0 as missing and writes NULL; any other number is written with a trailing separator.
    ''' </summary>
    Private Function Sql4Number(ByVal Number As Integer) As String

        If Number = 0 Then
            Sql4Number = "NULL, "
        Else
            Sql4Number = Number & ", "
        End If

    End Function
    ''' <summary>
    ''' Unlike Sql4Number, this writes zero as 0 rather than NULL.
    ''' </summary>
    Private Function Sql4NumberAllow0(ByVal Number As Integer) As String

        If Number = 0 Then
            Sql4NumberAllow0 = "0, "
        Else
            Sql4NumberAllow0 = Number & ", "
        End If

    End Function
    ''' <summary>
    ''' Writes zero as NULL, as Sql4Number does; other values are converted to text and followed by
    ''' a separator.
    ''' </summary>
    Private Function Sql4Decimal(ByVal Number As Decimal) As String

        If Number = 0 Then
            Sql4Decimal = "NULL, "
        Else
            Sql4Decimal = Number & ", "
        End If

    End Function

    ''' <summary>
    ''' Stores Booleans as the quoted flags 'Y' and 'N'; there is no NULL case.
    ''' </summary>
    Private Function Sql4Boolean(ByVal value As Boolean) As String

        If value Then
            Sql4Boolean = "'Y', "
        Else
            Sql4Boolean = "'N', "
        End If

    End Function

    ''' <summary>
    ''' Writes only the date part, in the current culture's short date format; an unset Date
    ''' (MinValue) becomes NULL.
    ''' </summary>
    Private Function Sql4Date(ByVal aDate As Date) As String

        If aDate = Nothing Then
            Sql4Date = "NULL, "
        Else
            Sql4Date = "'" & aDate.ToShortDateString & "', "
        End If

    End Function

    ''' <summary>
    ''' Works like Sql4Date but keeps the time, using Date.ToString's current-culture format.
    ''' </summary>
    Private Function Sql4DateTime(ByVal aDate As Date) As String

        If aDate = Nothing Then
            Sql4DateTime = "NULL, "
        Else
            Sql4DateTime = "'" & aDate.ToString & "', "
        End If

    End Function
    ''' <summary>
    ''' Nothing or a whitespace-only string becomes NULL. Trim is used only for this test, so any
    ''' other value is written untrimmed, with quotes doubled.
    ''' </summary>
    Private Function Sql4String(ByVal aString As String) As String

        If aString Is Nothing OrElse aString.Trim().Length = 0 Then
            Sql4String = "NULL, "
        Else
            Sql4String = "'" & aString.Replace("'", "''") & "', "
        End If
    End Function
#End Region

End Class
