' Holds one rejected food instrument: its serial number, the rejection reason code and
' description, and the rejection date. Construction runs InitObject, which loads the field
' mappings into FieldValues and then blanks the fields.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Validation
Imports WIC.FoodInstruments.Mapping


Public Class FIRejectionItem
    Inherits BusinessObject


#Region " class variables... exposed as public properties "
    Private mSerialNumber As String
    Private mRejectionReasonCode As String
    Private mRejectionReasonDesc As String
    Private mRejectionDate As DateTime

#End Region

#Region " public properties "
    Public Property SerialNumber() As String
        Get
            Return mSerialNumber
        End Get
        Set(ByVal Value As String)
            mSerialNumber = Value
        End Set
    End Property

    Public Property RejectionReasonCode() As String
        Get
            Return mRejectionReasonCode
        End Get
        Set(ByVal Value As String)
            mRejectionReasonCode = Value
        End Set
    End Property

    Public Property RejectionReasonDesc() As String
        Get
            Return mRejectionReasonDesc
        End Get
        Set(ByVal Value As String)
            mRejectionReasonDesc = Value
        End Set
    End Property

    Public Property RejectionDate() As DateTime
        Get
            ' The getter drops the time of day by formatting the date as a short date string and
            ' converting it back to DateTime. For example, 3:45 PM on a given day reads back as
            ' midnight of that day. Both steps use the current culture.
            Return mRejectionDate.ToShortDateString
        End Get
        Set(ByVal Value As DateTime)
            mRejectionDate = Value
        End Set
    End Property

#End Region

#Region " public methods "
    Public Sub New()
        Call InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        fieldMappings = FIRejectionItemMapping.GetMappings
        FieldValues.Load(fieldMappings)

        mSerialNumber = ""
        mRejectionReasonCode = ""
        mRejectionReasonDesc = ""
        ' DateTime.MinValue stands for "no rejection date".
        mRejectionDate = DateTime.MinValue
    End Sub
#End Region

#Region " business rules and validations "
    ''' <summary>
    ''' Performs no checks, so every instance passes.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
