' Checks that the participant and food-instrument service calls read back, through the views, rows
' that each test writes straight into the tables with SQL. Each test seeds a household, member and
' certification (or only a benefit set) with the Exec, AddHousehold and AddMember helpers and
' AddCertification. It then calls ParticipantServicesAgent or FoodInstrumentServiceAgent and joins
' a few returned fields into one string to compare with the expected text. Each test uses its own
' household, member, certification and set ids.
Imports WIC.Participant
Imports WIC.ServiceAgents

''' <summary>
''' The jobs that read the participant views (V_GETRISKFACTORLISTITEMS, V_INELIGIBILITYNOTICE,
''' V_NON_PARTICIPATION_REMINDER_NOTICES, V_AddressLabels, V_FOODINSTRUMENTPRINTS) over the rows the windows write.
''' </summary>
Public Class ParticipantViewsJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    ''' <summary>
    ''' Passes the class fixture on to ClinicJobTestBase unchanged.
    ''' </summary>
    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    ''' <summary>
    ''' Inserts one CERTCONTACT row that starts and takes effect today and ends six months later.
    ''' When extra is given, it must begin with a comma and hold four SQL values in the order term
    ''' date, term reason, ineligible date, ineligible reason, because placeholder {2} then names
    ''' those four columns and {5} appends the values. When extra is left out, neither is added. For
    ''' example, the ineligibility test passes NULL, NULL, today and '3', so only the ineligible
    ''' columns are filled.
    ''' </summary>
    Private Sub AddCertification(certificationId As Integer, wicId As String, Optional extra As String = "")
        ' Placeholder {3} is used twice, so CERTSTARTDATE and CERTEFFECTIVEDATE always get the
        ' same date.
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE{2}) VALUES ({0}, '{1}', '{3:yyyy-MM-dd}', '{3:yyyy-MM-dd}', '{4:yyyy-MM-dd}'{5})",
             certificationId, wicId, If(extra = "", "", ", CERTTERMDATE, CERTTERMREASON, CERTINELIGIBLEDATE, CERTINELIGIBLEREASON"), Today, Today.AddMonths(6), extra)
    End Sub

    ''' <summary>F1: the folder's risk-factor tab (062 ctlRiskFactors) lists the certification's risk factors by description.</summary>
    <Fact>
    Public Sub TheRiskFactorTabListsTheCertificationsRiskFactors()
        AddHousehold("10000651")
        AddMember("20000651", "10000651", "Ana", Today.AddYears(-30), "P", 651, Today.AddMonths(6))
        AddCertification(651, "20000651")
        ' Two risk factor rows hang on the one certification, so the tab must show both
        ' descriptions under a single certification item.
        Exec("INSERT INTO RISKFACTOR (CERTIFICATIONID, RISKFACTORID, ASSIGNMENTMETHOD, HIGHRISK, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2) VALUES (651, '331', 'C', 'N', 'P', '1', '4', '4'), (651, '201', 'C', 'N', 'P', '1', '4', '4')")
        ' Single fails the test unless the participant has exactly one certification list item.
        Dim cert = Instance.ParticipantServicesAgent().GetParticipant("20000651").CertRiskFactorListItems.Cast(Of CertRiskFactorListItem)().Single()
        ' The descriptions are sorted before the comparison, so the order in which the view
        ' returns them does not matter.
        Assert.Equal({"Low hematocrit or hemoglobin", "Pregnancy at a young age"}, cert.RiskFactors.Cast(Of RiskFactorListItem)().Select(Function(r) r.Description).OrderBy(Function(d) d))
    End Sub

    ''' <summary>F2: Mark Applicant Ineligible prints the notice of the applicant found over income (045 frmMarkApplicantIneligible).</summary>
    <Fact>
    Public Sub TheIneligibilityNoticeNamesTheApplicantAndTheReason()
        AddHousehold("10000652")
        AddMember("20000652", "10000652", "Lee", Today.AddYears(-28), "P")
        ' Only the ineligible date (today) and the ineligible reason are set; the termination
        ' columns stay NULL.
        AddCertification(652, "20000652", String.Format(", NULL, NULL, '{0:yyyy-MM-dd}', '3'", Today))
        ' An income screening row for the same member; the notice is expected to show its annual
        ' amount, formatted below with no decimals.
        Exec("INSERT INTO INCOMECONTACT (STATEWICID, SCREENDATE, ANNUALAMOUNT) VALUES ('20000652', '{0:yyyy-MM-dd}', 108000)", Today)
        ' Only the first notice returned is checked.
        Dim notice = Instance.ParticipantServicesAgent().GetIneligibilityNotices("20000652")(0)
        Assert.Equal("Lee Lee, Over income, 108000", notice.FirstName & " " & notice.LastName & ", " & notice.IneligilibityReason & ", " & notice.IncomeAmount.ToString("0"))
    End Sub

    ''' <summary>P7 Non-participation Reminder Notices (062 frmGenerateDocuments): a member terminated for non-participation in the range.</summary>
    <Fact>
    Public Sub AMemberTerminatedForNonParticipationGetsAReminder()
        AddHousehold("10000653")
        AddMember("20000653", "10000653", "Ida", Today.AddYears(-25), "P", 653, Today.AddMonths(6))
        ' Here the termination date (today) and reason '6' are set and the ineligible columns stay
        ' NULL; the reminder reports that reason back as CertTermReason.
        AddCertification(653, "20000653", String.Format(", '{0:yyyy-MM-dd}', '6', NULL, NULL", Today))
        Exec("UPDATE MEMBER SET CATEGORICALINELIGIBILITYDATE = '{0:yyyy-MM-dd}' WHERE STATEWICID = '20000653'", Today.AddMonths(6))
        ' The search covers the seven days up to today, so today's termination date falls inside
        ' it, for site 011 under agency 010.
        Dim notices = Instance.ParticipantServicesAgent().GetNonParticipationRemainderNoticeListItems({"011"}, Today.AddDays(-7), Today, "010").Cast(Of NonParticipationRemainderNoticeListItem)()
        ' The address is not written by this test; it comes from the household row the setup
        ' helper wrote.
        Assert.Equal({"Ida 5 Elm Street 6"}, notices.Select(Function(n) n.FirstName & " " & n.Address & " " & n.CertTermReason))
    End Sub

    ''' <summary>F5 Issue Benefits > Generate Address Label (009 CheckProcess.GenerateAddressLabels): the member's own name at the mailing address.</summary>
    <Fact>
    Public Sub TheBenefitsAddressLabelIsTheMembersOwnName()
        AddHousehold("10000654")
        AddMember("20000654", "10000654", "Bo", Today.AddYears(-3), "C")
        ' The household gets an authorized representative's first name, so the assertion below
        ' shows that the label uses the member's own first name instead of it.
        Exec("UPDATE HOUSEHOLD SET AUTHREPFIRSTNAME = 'Ada' WHERE HOUSEHOLDID = '10000654'")
        ' Exactly one label is expected for the member.
        Dim label = Instance.ParticipantServicesAgent().GetAddressLabelsForMember("20000654").Cast(Of HouseholdAddressLabel)().Single()
        Assert.Equal("Bo Lee, 5 Elm Street, Capital City", label.FirstName & " " & label.LastName & ", " & label.Address & ", " & label.City)
    End Sub

    ''' <summary>F3 Produce VOC Document (011 frmVOCDocument): each benefit set issued with its dates and number of benefits.</summary>
    <Fact>
    Public Sub TheVocDocumentListsEachSetWithItsNumberOfBenefits()
        ' Only the benefit set and its instruments are inserted; no household or member rows exist
        ' for this WIC id.
        Exec("INSERT INTO FOODINSTRUMENTSET (FOODINSTRUMENTSETID, STATEWICID, AGENCYID, SERVICESITEID, FIRSTUSEDATE, LASTUSEDATE) VALUES (655, '20000655', '010', '011', '2027-01-01', '2027-01-31')")
        ' Two instruments in set 655, which the print item is expected to report as FIcount 2.
        Exec("INSERT INTO FOODINSTRUMENT (FOODINSTRUMENTID, FOODINSTRUMENTSETID, SERIALNO) VALUES (6551, 655, '6551'), (6552, 655, '6552')")
        Dim prints = Instance.FoodInstrumentServiceAgent().GetFoodInstrumentPrints("20000655", Today).Cast(Of WIC.FoodInstruments.FoodInstrumentPrintListItem)()
        Assert.Equal({"01/01/2027-01/31/2027: 2"}, prints.Select(Function(p) p.FirstUseDate.ToString("MM/dd/yyyy") & "-" & p.LastUseDate.ToString("MM/dd/yyyy") & ": " & p.FIcount))
    End Sub
End Class
