' Holds one letter record as a BusinessObject. It carries an integer LetterId, a string VendorId,
' a description, a letter type, the ManuallyGenerated and UpdateRecord strings, an action date, a
' file name, and create and modify audit fields. Each property is a plain pass-through to its
' private field, with no validation. InitObject assigns the LetterMapping mappings to
' FieldMappings, loads FieldValues from them, and then sets every member to 0, an empty string or
' the default DateTime.
Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess

''' <summary>
''' Summary description for Letter.
''' </summary>
Public Class Letter
    Inherits BusinessObject

#Region " Class Member Declarations "
    ''' <summary>
    ''' One letter record for a store, keyed by LetterId.
    ''' </summary>
    Private mLetterId As Integer
    ''' <summary>
    ''' VendorId is text, unlike the integer LetterId, so its starting value after InitObject is an
    ''' empty string rather than 0, and comparisons on it are string comparisons.
    ''' </summary>
    Private mVendorId, mDescription, mLetterType As String
    ''' <summary>
    ''' ManuallyGenerated and UpdateRecord are strings, not Booleans, and their values are not
    ''' checked here.
    ''' </summary>
    Private mManuallyGenerated, mUpdateRecord As String
    ''' <summary>
    ''' ActionDate is kept apart from the create and modify dates, and this class sets none of the
    ''' three automatically.
    ''' </summary>
    Private mActionDate As DateTime
    ''' <summary>
    ''' FileName is stored exactly as given; no path or existence check is made here.
    ''' </summary>
    Private mFileName, mCreateUserId, mModifyUserId As String
    Private mCreateDate, mModifyDate As DateTime
#End Region

#Region " Public Properties "
    Public Property LetterId() As Integer
        Get
            Return mLetterId
        End Get
        Set(ByVal Value As Integer)
            mLetterId = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts any string, including Nothing, so the empty string set by InitObject can
    ''' be replaced by Nothing.
    ''' </summary>
    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
        End Set
    End Property

    Public Property LetterType() As String
        Get
            Return mLetterType
        End Get
        Set(ByVal Value As String)
            mLetterType = Value
        End Set
    End Property

    ''' <summary>
    ''' The property returns whatever text was stored, so callers have to agree on the values used;
    ''' after InitObject it is an empty string.
    ''' </summary>
    Public Property ManuallyGenerated() As String
        Get
            Return mManuallyGenerated
        End Get
        Set(ByVal Value As String)
            mManuallyGenerated = Value
        End Set
    End Property

    Public Property UpdateRecord() As String
        Get
            Return mUpdateRecord
        End Get
        Set(ByVal Value As String)
            mUpdateRecord = Value
        End Set
    End Property

    Public Property ActionDate() As DateTime
        Get
            Return mActionDate
        End Get
        Set(ByVal Value As DateTime)
            mActionDate = Value
        End Set
    End Property

    Public Property FileName() As String
        Get
            Return mFileName
        End Get
        Set(ByVal Value As String)
            mFileName = Value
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

#Region " Class Member Declarations "
    Public Sub New()
        ' Unlike HighRiskReportListItem, this constructor does not call InitObject itself.
        MyBase.New()
    End Sub

    Protected Overrides Sub InitObject()
        ' The mappings must be assigned before FieldValues.Load, which is given them.
        FieldMappings = Mapping.LetterMapping.GetMappings
        ' FieldValues is loaded from the same mappings just stored, while the properties of this
        ' class read and write only the private fields, not FieldValues.
        FieldValues.Load(FieldMappings)

        ' The resets come after the load, so a fresh object reports LetterId 0, VendorId "" and
        ' ActionDate at DateTime.MinValue.
        mLetterId = 0
        mVendorId = String.Empty
        mDescription = String.Empty
        mLetterType = String.Empty
        mManuallyGenerated = String.Empty
        mUpdateRecord = String.Empty
        ' Nothing assigned to a DateTime gives DateTime.MinValue, not a null. An unset
        ' ActionDate, CreateDate or ModifyDate has to be tested against that value.
        mActionDate = Nothing
        mFileName = String.Empty
        mCreateUserId = String.Empty
        mCreateDate = Nothing
        mModifyUserId = String.Empty
        mModifyDate = Nothing
    End Sub

    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
