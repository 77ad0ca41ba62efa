''' <summary>
''' One certification (CERTCONTACT row) of a participant, as issuance reads it: its id and
''' assigned priority, and the start, effective, end, termination and ineligibility dates. An unset
''' date is Date.MinValue.
''' </summary>
Public Class Certification
    Inherits BusinessObject

    Public Property CertificationId() As Int32
    Public Property StateWicId() As String
    Public Property StartDate() As Date
    Public Property EffectiveDate() As Date
    Public Property EndDate() As Date
    Public Property TerminationDate() As Date
    Public Property IneligibleDate() As Date
    Public Property AssignedPriorityCode() As String
    Public Property AssignedSubpriorityCode() As String
    Public Property CreateDate() As Date

    ''' <summary>
    ''' In force today: not terminated on or before today, not ineligible, started on or before
    ''' today and ending today or later, with the start no later than the effective date.
    ''' </summary>
    Public Function IsValid() As Boolean
        If TerminationDate <> Date.MinValue AndAlso TerminationDate <= Date.Today Then Return False
        Return IneligibleDate = Date.MinValue AndAlso EndDate >= Date.Today AndAlso StartDate <= Date.Today AndAlso StartDate <= EffectiveDate
    End Function

    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.CertificationMapping.GetMappings
        FieldValues.Load(FieldMappings)
    End Sub

    Public Overrides Sub Verify()
    End Sub

End Class
