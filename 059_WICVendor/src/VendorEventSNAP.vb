' Holds one SNAP action recorded against a vendor, with its dates, amount collected, note and
' audit fields, and checks it before saving. InitObject loads the column mappings and resets every
' field to a default. The property setters normalise incoming values: Nothing or DBNull become
' Date.MinValue or 0, and line breaks in the note become CRLF. CheckData reads the fields
' directly, treats Date.MinValue as "no date", and records each failed rule in BrokenRules under
' the field names it concerns.
Imports WIC.Vendor.Mapping
Imports WIC.Common

Imports System
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports System.Xml.Serialization

<XmlRootAttribute("VendorEventSNAP", Namespace:="")> Public Class VendorEventSNAP
    Inherits WIC.Common.BusinessObjectWithValidation

#Region "Attributes"

    Private mVendorSNAPId As Integer
    Private mVendorId As String
    Private mSNAPActionId As String
    Private mActionDate As Date
    Private mEffectiveDate As Date
    Private mEffectiveEndDate As Date
    Private mAmountCollected As Double
    Private mNote As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    Private mIsPermanentDisqualification As Boolean

#End Region ' Attributes

#Region "Properties"

    <XmlElement(ElementName:="VendorSNAPId", DataType:="int")>
    Public Property VendorSNAPId() As Integer
        Get
            Return Me.mVendorSNAPId
        End Get
        Set(ByVal Value As Integer)
            Me.mVendorSNAPId = Value
        End Set
    End Property

    <XmlElement(ElementName:="VendorId", DataType:="string")>
    Public Property VendorId() As String
        Get
            Return Me.mVendorId
        End Get
        Set(ByVal Value As String)
            Me.mVendorId = Value
        End Set
    End Property

    <XmlElement(ElementName:="SNAPActionId", DataType:="string")>
    Public Property SNAPActionId() As String
        Get
            Return Me.mSNAPActionId
        End Get
        Set(ByVal Value As String)
            Me.mSNAPActionId = Value
        End Set
    End Property

    ''' <summary>
    ''' The property is typed Object so it can hand back Nothing. Date.MinValue is the stored sign
    ''' of "no date" and reads as Nothing.
    ''' </summary>
    <XmlElement(ElementName:="ActionDate", DataType:="dateTime")>
    Public Property ActionDate()
        Get
            Return IIf(Me.mActionDate = Date.MinValue, Nothing, Me.mActionDate)
        End Get
        Set(ByVal Value)
            ' Nothing and DBNull, as read from a database row, both store Date.MinValue. Any other
            ' value is converted to Date on assignment.
            Me.mActionDate = IIf((Value Is Nothing) OrElse (TypeOf Value Is DBNull), Date.MinValue, Value)
        End Set
    End Property

    <XmlElement(ElementName:="EffectiveDate", DataType:="dateTime")>
    Public Property EffectiveDate()
        Get
            Return IIf(Me.mEffectiveDate = Date.MinValue, Nothing, Me.mEffectiveDate)
        End Get
        Set(ByVal Value)
            Me.mEffectiveDate = IIf((Value Is Nothing) OrElse (TypeOf Value Is DBNull), Date.MinValue, Value)
        End Set
    End Property

    <XmlElement(ElementName:="EffectiveEndDate", DataType:="dateTime")>
    Public Property EffectiveEndDate()
        Get
            Return IIf(Me.mEffectiveEndDate = Date.MinValue, Nothing, Me.mEffectiveEndDate)
        End Get
        Set(ByVal Value)
            Me.mEffectiveEndDate = IIf((Value Is Nothing) OrElse (TypeOf Value Is DBNull), Date.MinValue, Value)
        End Set
    End Property

    <XmlElement(ElementName:="AmountCollected", DataType:="double")>
    Public Property AmountCollected()
        Get
            Return Me.mAmountCollected
        End Get
        Set(ByVal Value)
            ' A missing amount is stored as 0, so CheckData's negative-amount rule does not flag
            ' it.
            Me.mAmountCollected = IIf((Value Is Nothing) OrElse (TypeOf Value Is DBNull), 0, Value)
        End Set
    End Property

    <XmlElement(ElementName:="Note", DataType:="string")>
    Public Property Note() As String
        Get
            Return Me.mNote
        End Get
        Set(ByVal Value As String)
            ' Line breaks are brought to CRLF in three steps whose order matters. CRLF first
            ' collapses to CR so it is not doubled, bare LF becomes CR, then every CR becomes
            ' CRLF. Example: a LF b CRLF c becomes a CR b CR c, then a CRLF b CRLF c. Doing the
            ' last step first would turn an existing CRLF into CR LF LF.
            If Value IsNot Nothing Then
                Value = Value.Replace(ControlChars.CrLf, ControlChars.Cr)
                Value = Value.Replace(ControlChars.Lf, ControlChars.Cr)
                Value = Value.Replace(ControlChars.Cr, ControlChars.CrLf)
            End If
            Me.mNote = Value
        End Set
    End Property

    <XmlElement(ElementName:="CreateUserId", DataType:="string")>
    Public Property CreateUserId() As String
        Get
            Return Me.mCreateUserId
        End Get
        Set(ByVal Value As String)
            Me.mCreateUserId = Value
        End Set
    End Property

    <XmlElement(ElementName:="CreateDate", DataType:="dateTime")>
    Public Property CreateDate() As Date
        Get
            Return Me.mCreateDate
        End Get
        Set(ByVal Value As Date)
            Me.mCreateDate = Value
        End Set
    End Property

    <XmlElement(ElementName:="ModifyUserId", DataType:="string")>
    Public Property ModifyUserId() As String
        Get
            Return Me.mModifyUserId
        End Get
        Set(ByVal Value As String)
            Me.mModifyUserId = Value
        End Set
    End Property

    <XmlElement(ElementName:="ModifyDate", DataType:="dateTime")>
    Public Property ModifyDate() As Date
        Get
            Return Me.mModifyDate
        End Get
        Set(ByVal Value As Date)
            Me.mModifyDate = Value
        End Set
    End Property


    <XmlElement(ElementName:="IsPermanentDisqualification", DataType:="boolean")>
    Public Property IsPermanentDisqualification() As Boolean
        Get
            Return Me.mIsPermanentDisqualification
        End Get
        Set(ByVal Value As Boolean)
            Me.mIsPermanentDisqualification = Value
        End Set
    End Property

#End Region

#Region "Object Constructor"

    Public Sub New()
        MyBase.New()
    End Sub

#End Region ' Object Constructor

#Region "BaseClass Overrides"

    ''' <summary>
    ''' FieldMappings must be assigned before FieldValues.Load, which is passed them. Each field is
    ''' then reset to an empty default: Date.MinValue for dates, 0 for numbers and "" for text.
    ''' </summary>
    Protected Overrides Sub InitObject()
        Me.FieldMappings = VendorEventSNAPMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)

        Me.mVendorSNAPId = 0
        Me.mVendorId = ""
        ' The action id starts as "0", a non-empty string, so CheckData's required-field check
        ' does not flag an untouched object.
        Me.mSNAPActionId = CStr(0)
        Me.mActionDate = Date.MinValue
        Me.mEffectiveDate = Date.MinValue
        Me.mEffectiveEndDate = Date.MinValue
        Me.mAmountCollected = 0
        Me.mNote = ""
        Me.mCreateUserId = ""
        Me.mCreateDate = Date.MinValue
        Me.mModifyUserId = ""
        Me.mModifyDate = Date.MinValue
        Me.mIsPermanentDisqualification = False
    End Sub

    ''' <summary>
    ''' Rebuilds BrokenRules from scratch on each call, so it reflects only the current field
    ''' values. Rules are added rather than thrown, and one rule may name two fields.
    ''' </summary>
    Public Overrides Sub CheckData()

        Me.BrokenRules.Clear()
        ' **********************************
        ' * Here we check all of our
        ' * required fields have a value.
        ' **********************************
        If Me.mSNAPActionId Is Nothing OrElse String.IsNullOrEmpty(Me.mSNAPActionId) Then
            ' Message 10024 is used for every missing-value rule in this method.
            Me.AddBrokenRule(ResourceManager.GetString(10024D), "SNAPActionId")
        End If
        If Me.mActionDate = Date.MinValue Then
            Me.AddBrokenRule(ResourceManager.GetString(10024D), "ActionDate")
        ElseIf Me.mActionDate > DateTime.Now Then
            ' Replace swaps every "Date" in message 10056 for a field label, so one text serves
            ' each date that lies after DateTime.Now.
            Me.AddBrokenRule(ResourceManager.GetString(10056D).Replace("Date", "The SNAP Action Date"), "ActionDate")
        End If

        'Date Rules:
        If Me.mIsPermanentDisqualification Then
            ' A permanent disqualification needs an effective date that is not in the future. Its
            ' end date is not checked in this branch.
            If Me.mEffectiveDate = Date.MinValue Then
                Me.AddBrokenRule(ResourceManager.GetString(10024D), "EffectiveDate")
            ElseIf Me.mEffectiveDate > DateTime.Now Then
                Me.AddBrokenRule(ResourceManager.GetString(10056D).Replace("Date", "The Effective Date"), "EffectiveDate")
            End If
        ElseIf (Me.mEffectiveDate > Date.MinValue) Then
            ' Otherwise an effective date is optional, but once given it needs an end date that is
            ' neither before it nor in the future. Example: effective yesterday with no end date
            ' gives a rule on EffectiveEndDate. With an end date of the day before yesterday, rule
            ' 10615 names both date fields.
            If Me.mEffectiveDate > DateTime.Now Then
                Me.AddBrokenRule(ResourceManager.GetString(10056D).Replace("Date", "The Effective Date"), "EffectiveDate")
            End If
            If Me.mEffectiveEndDate = Date.MinValue Then
                Me.AddBrokenRule(ResourceManager.GetString(10024D), "EffectiveEndDate")
            ElseIf Me.mEffectiveDate <> Date.MinValue AndAlso Me.mEffectiveEndDate <> Date.MinValue Then
                If Me.mEffectiveDate > Me.mEffectiveEndDate Then
                    Me.AddBrokenRule(ResourceManager.GetString(10615D), "EffectiveEndDate", "EffectiveDate")
                ElseIf Me.mEffectiveEndDate > DateTime.Now Then
                    Me.AddBrokenRule(ResourceManager.GetString(10056D).Replace("Date", "The End Date"), "EffectiveEndDate")
                End If
            End If
        ElseIf (Me.mEffectiveDate = Date.MinValue AndAlso Me.mEffectiveEndDate > Date.MinValue) Then
            ' An end date without an effective date is flagged on EffectiveDate. When neither date
            ' is set on a non-permanent event, no date rule is added.
            Me.AddBrokenRule(ResourceManager.GetString(10604D), "EffectiveDate")
        End If

        'Numeric Rules:
        If Me.mAmountCollected < CType(0, Double) Then
            ' String.Format puts the literal text "{0}" into placeholder 0, keeping it in the
            ' message, and "0" into placeholder 1.
            Me.AddBrokenRule(String.Format(ResourceManager.GetString(10607D), "{0}", "0"), "AmountCollected")
        End If

        ' NOTE Limit Checks:
        If Not Me.mNote Is Nothing Then
            ' Length is counted after the setter's CRLF conversion, so each bare CR or LF adds a
            ' character. For example, 3999 characters containing two LF breaks become 4001 and
            ' break this rule. A Nothing note is not checked.
            If Me.mNote.Length > 4000 Then
                Me.AddBrokenRule("The {0} must not contain more than 4000 characters.", "Note")
            End If
        End If

    End Sub

#End Region

End Class
