' Makes a follow-up activity a kind of Occurence that IsEvent reports as False, and keeps its id
' in the inherited mOccurenceID. InitObject attaches FollowupActivityMapping, loads FieldValues
' and clears the violation type code before passing control to the base initialisation.
Imports WIC.Vendor.Mapping
''' <summary>
''' XmlRoot sets the root element name to FollowupActivity when XmlSerializer writes an instance of
''' this type.
''' </summary>
<Serializable(), System.Xml.Serialization.XmlRoot("FollowupActivity")> _
Public Class FollowupActivity
    Inherits Occurence

    ''' <summary>
    ''' The activity types the manager creates by name, as values of FollowupActivitiesTypeEnum.
    ''' </summary>
    Public Enum KnownFollowupTypes
        ''' <summary>
        ''' Each member copies the numeric value of its FollowupActivitiesTypeEnum counterpart, so
        ''' casting between the two enums preserves the number.
        ''' </summary>
        Violation = FollowupActivitiesTypeEnum.ViolationFound
        Sanction = FollowupActivitiesTypeEnum.SanctionAssessed
        Fine = FollowupActivitiesTypeEnum.Fine
        ResolvedComplaint = FollowupActivitiesTypeEnum.ComplaintsResolved
        CorrectiveActionPlan = FollowupActivitiesTypeEnum.CorrectiveActionPlan
        CorrectiveAction = FollowupActivitiesTypeEnum.CorrectiveAction
    End Enum


    Public Overrides ReadOnly Property IsEvent() As Boolean
        Get
            Return False
        End Get
    End Property


    ''' <summary>
    ''' This property has no field of its own: reading or writing it reads or writes the base
    ''' class's mOccurenceID.
    ''' </summary>
    Public Property FollowUpActivityId() As Integer
        Get
            Return mOccurenceID
        End Get
        Set(ByVal Value As Integer)
            mOccurenceID = Value
        End Set
    End Property

    Private mViolationTypeCode As String
    Public Property ViolationTypeCode() As String
        Get
            Return mViolationTypeCode
        End Get
        Set(ByVal value As String)
            ' The setter trims on assignment, so assigning Nothing throws NullReferenceException.
            mViolationTypeCode = value.Trim()
        End Set
    End Property


    Protected Overrides Sub InitObject()

        MyBase.FieldMappings = FollowupActivityMapping.GetMappings()
        FieldValues.Load(MyBase.FieldMappings)
        mViolationTypeCode = String.Empty


        ' The base initialisation runs last, after this class has set its mappings, loaded
        ' FieldValues and cleared its own field.
        MyBase.InitObject()

    End Sub

    Public Overrides Sub Verify()
    End Sub

    ''' <summary>
    ''' Lets code that holds only an Occurence create a fresh instance of the same concrete class.
    ''' </summary>
    Public Overrides Function GetNewObjectOfSameType() As Occurence
        Dim FA As Occurence = New FollowupActivity()
        Return FA
    End Function

End Class
