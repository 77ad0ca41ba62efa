' Abstract base for the benefit-period calculators: each subclass implements
' DetermineBenefitsPeriod, which writes FDTU, LDTU and PrintedFDTU through its ByRef parameters
' and also returns them in an FISetInfo. The shared helpers keep a printed FDTU from falling
' before the member's true certification effective date, optionally asking the user through a
' dialog. The constructor flag decides whether that dialog can appear. Subclasses set
' mCancelIssuance when the adjusted printed FDTU comes back as Nothing.
Imports System.Text
Imports WIC.Common
Imports WIC.FoodInstruments
Imports DRALENIA.BPDS

Public MustInherit Class BenefitDateBase

    Public mHHIssuedFiSetListItems As FoodInstrumentSetListItems = New FoodInstrumentSetListItems()

    Public mPossibleFISetListItems As FoodInstrumentSetListItems = New FoodInstrumentSetListItems()

    Public MustOverride Function DetermineBenefitsPeriod(ByVal MI As MemberIssuance, ByVal MostRecent As FoodInstrumentSetListItem, ByVal isFirstSet As Boolean, ByRef FDTU As Date, ByRef LDTU As Date, ByRef PrintedFDTU As Date) As FISetInfo

    ''' <summary>
    ''' Captured once when the instance is created, so every calculation made by one instance uses
    ''' the same day.
    ''' </summary>
    Public Today As Date = Date.Today

    Public mCancelIssuance As Boolean = False

    Private mGetPromptForPFDTUAdjustment As Boolean = False

    ''' <summary>
    ''' True when the date falls inclusively inside any certification; a termination date earlier
    ''' than EndDate cuts the window short. An empty Certifications collection gives False.
    ''' </summary>
    Public Function PFDTUIsWithinACert(ByVal pfdtu As Date, ByVal mi As MemberIssuance) As Boolean
        Dim cert As Certification, certEndDate As Date
        For Each cert In mi.Certifications
            certEndDate = cert.EndDate
            ' Example: effective 1 Jan, EndDate 30 Jun, terminated 15 Mar; a pfdtu of 20 Mar then
            ' fails the check.
            If cert.TerminationDate <> Nothing And cert.TerminationDate < cert.EndDate Then certEndDate = cert.TerminationDate
            If pfdtu >= cert.EffectiveDate And pfdtu <= certEndDate Then Return True
        Next

        Return False
    End Function

    ''' <summary>
    ''' Changes PFDTU only when it precedes the true cert effective date. Without prompting, or when
    ''' PFDTU lies outside every cert, it returns that effective date; otherwise it returns whatever
    ''' NewPFDTU the dialog yields.
    ''' </summary>
    Public Function AdjustPFDTU(ByVal PFDTU As Date, ByVal memberIssuance As MemberIssuance) As Date
        Dim certEffectiveDate As Date = memberIssuance.GetTrueCertEffectiveDate()
        If certEffectiveDate > PFDTU Then
            If mGetPromptForPFDTUAdjustment Then
                If PFDTUIsWithinACert(PFDTU, memberIssuance) = False Then Return certEffectiveDate
                Using frmMultiplePFDTUDates As frmMultiplePFDTUDates = New frmMultiplePFDTUDates()
                    Dim display As StringBuilder = New StringBuilder()
                    ' Zero-pads the ID to eight digits, e.g. 1234 becomes "00001234".
                    display.Append(memberIssuance.StateWicId.ToString().PadLeft(8, "0"))
                    display.Append(" " & memberIssuance.FirstName & " ")
                    If Len(Trim(memberIssuance.MIddleInitial)) > 0 Then display.Append(memberIssuance.MIddleInitial & ". ")
                    display.Append(memberIssuance.LastName)

                    With frmMultiplePFDTUDates
                        .PFDTU = PFDTU
                        .CertEffectiveDate = certEffectiveDate
                        .ParticipantDisplay = display.ToString
                        .ShowDialog()

                        ' Returning from inside the Using block still disposes the form.
                        Return .NewPFDTU
                    End With
                End Using
            Else
                Return certEffectiveDate
            End If
        End If
        Return PFDTU
    End Function

    Public Function MaxDate(ByVal dt1 As Date, ByVal dt2 As Date) As Date
        If dt1 > dt2 Then
            Return dt1
        Else
            Return dt2
        End If
    End Function

    Public Function GetEarlierDate(ByVal dt1 As Date, ByVal dt2 As Date) As Date
        If dt1 < dt2 Then
            Return dt1
        Else
            Return dt2
        End If
    End Function

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal getPromptForPFDTUAdjustment As Boolean)
        MyBase.New()
        mGetPromptForPFDTUAdjustment = getPromptForPFDTUAdjustment
    End Sub

End Class
