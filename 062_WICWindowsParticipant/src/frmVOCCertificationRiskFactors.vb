' Loads the risk factors a certifier may assign during a VOC certification, narrowed to the
' participant's WIC status, age category and infant breastfeeding amounts. On load the form sets
' its caption and help keyword. LoadRiskFactorReferences then builds one AND-joined filter and
' reads the matching RiskFactor rows from the local reference cache into two collections. The age
' category id and breastfeeding code fields must be set before they are added to that filter.
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Common.Enums
Imports WIC.Participant.ParticipantUtils

Imports DRALENIA.BPDS.DataAccess

Public Class frmVOCCertificationRiskFactors

#Region "Constants"
    Const FORM_TITLE As String = "Assign Risk Factors for VOC Certification"
    Const HELP_TOPIC As String = "500500"
#End Region

#Region "Member Variables"
#End Region

#Region "Event Handlers"
#End Region

#Region "Event Procedures"
    Protected Overrides Sub OnFormLoad()

        MyBase.Text = FORM_TITLE

        'set help
        HelpProvider1.SetHelpKeyword(Me, HELP_TOPIC)

    End Sub

#End Region

#Region "Methods"

    Public Overrides Sub LoadRiskFactorReferences()

        ' get age category id
        Dim ageCategory As AgeCategory

        Dim filter As New DRALENIA.BPDS.DataAccess.Filters

        ' The certification's status is used when it is set. An empty certification status falls
        ' back to the member's status for both the filter and the age lookup.
        If Participant.Certification.WicStatusCode <> "" Then

            filter.Add(New Filter("WicStatus", OperatorType.Equal, Participant.Certification.WicStatusCode), ComparerType.And)
            ageCategory = GetAgeCategory(Participant.Certification.WicStatusCode, Participant.Member.DateOfBirth)

        Else

            filter.Add(New Filter("WicStatus", OperatorType.Equal, Participant.Member.WicStatusCode), ComparerType.And)
            ageCategory = GetAgeCategory(Participant.Member.WicStatusCode, Participant.Member.DateOfBirth)

        End If

        ' With no matching age category the id becomes an empty string, and that empty value is
        ' still added as an equality filter below.
        If Not ageCategory Is Nothing Then
            mAgeCategoryId = ageCategory.AgeCategoryId
        Else
            mAgeCategoryId = String.Empty
        End If

        ' get breastfeeding code (most recent applied to all infants)
        mBreastfeedingCode = Participant.GetMaximumBreastfeedingAmountOfAllInfants()
        Dim mBreastfeedingCode2 As String = Participant.GetSecondHighestBreastfeedingAmountOfAllInfants()

        ' add filters
        filter.Add(New Filter("AgeCategoryId", OperatorType.Equal, mAgeCategoryId), ComparerType.And)
        filter.Add(New Filter("AmountBreastfeeding", OperatorType.Equal, mBreastfeedingCode), ComparerType.And)
        filter.Add(New Filter("AmountBreastfeeding2", OperatorType.Equal, mBreastfeedingCode2), ComparerType.And)
        ' Excludes this one risk factor id whatever the other criteria match.
        filter.Add(New Filter("RISKFACTORID", OperatorType.NotEqual, "338"), ComparerType.And)

        ' Both bounds are inclusive, so a factor whose window starts or ends today is still
        ' listed.
        filter.Add(New Filter("EffectiveDate", OperatorType.LessThanOrEqual, System.DateTime.Today), ComparerType.And)
        filter.Add(New Filter("ExpirationDate", OperatorType.GreaterThanOrEqual, System.DateTime.Today), ComparerType.And)

        ' Both reads use the same table, mappings and filter, so the two collections are filled
        ' from the same matching rows.
        Dim refDataA As New WIC.LocalCache.LocalReferenceData

        ' Get Certification Risk
        refDataA.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.RiskFactor, WIC.Participant.Mapping.RiskFactorReferenceMapping.GetMappings(), mRiskFactorReferences, filter, False)

        ' Get Additional Risk
        refDataA.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.RiskFactor, WIC.Participant.Mapping.RiskFactorReferenceMapping.GetMappings(), mRiskFactorReferences2, filter, False)

        If Participant.Certification.WicStatusCode = Enums.WicStatusCode.Infant Then

            ' Require that the certifier put in appropriate breastfeeding code
            If mBreastfeedingCode Is Nothing OrElse mBreastfeedingCode.Trim.Length = 0 Then

                ' This only warns. The collections filled above stay as loaded.
                MsgBox("There are no risk factors to display.  Please go to Health Information and select Amount of Breastfeeding")

            End If

        End If

    End Sub

#End Region

End Class
