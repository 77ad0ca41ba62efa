Imports WIC.Participant
Imports WIC.ServiceAgents
Imports System.Windows.Forms

''' <summary>
''' F2/F5 of the Central Clinic's shipped participants and of an infant: the certification's income step over a shipped
''' household (062 ctlIncomeHistory), and the benefits of an infant's three months (009 CheckProcess).
''' </summary>
Public Class ShippedParticipantAndInfantJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    ''' <summary>
    ''' F2 Certify Ana Rivera (shipped): the income step lists her household's income contacts, the one being screened
    ''' today among them (BindPreviousIncomeContacts keys its cache by the members' WIC ids read as numbers).
    ''' </summary>
    <Fact>
    Public Sub TheIncomeStepOfTheShippedParticipantListsTodaysContact()
        Dim agent = Instance.ParticipantServicesAgent()
        Dim ana = agent.GetParticipant("00000101")
        Dim contact As New IncomeContact
        contact.StateWicId = ana.StateWicId : contact.ScreenDate = Today : contact.HouseholdSize = 2
        Dim contacts As New IncomeContacts
        contacts.Add(contact)

        ' The programs run with the US regional settings (start.sh), as the control's manager reads an empty date.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Using form As New DRALENIA.BPDS.Windows.Forms.Form, history As New WIC.Windows.Participant.ctlIncomeHistory
            form.Controls.Add(history)
            history.HouseholdMembers = agent.GetHouseholdMembers(ana.Member.HouseholdId)
            history.IncomeContacts = contacts
            history.CurrentIncomeContact = contact
            history.BindPreviousIncomeContacts()

            Dim tree = history.Controls.OfType(Of TreeView)().Single()
            Threading.Thread.CurrentThread.CurrentCulture = culture
            Assert.StartsWith(Today.ToString("MM/dd/yyyy") & "; $0; HH Size: 2", Assert.Single(tree.Nodes(0).Nodes.Cast(Of TreeNode)()).Text)
        End Using
    End Sub

    ''' <summary>
    ''' F2/F5 an infant born 20 days ago, partially breastfed, issued every three months: one set a month, each with her
    ''' formula, over her first month and the next two (her age categories by month of age).
    ''' </summary>
    <Fact>
    Public Sub APartiallyBreastfedInfantIsIssuedThreeMonthsWithFormula()
        Dim birth = Today.AddDays(-20)
        AddHousehold("10000051")
        AddMember("20000051", "10000051", "Nina", birth, "I", 51, birth.AddYears(1).AddDays(-1))
        Exec("UPDATE MEMBER SET ISSUANCEFREQUENCY = 'T' WHERE STATEWICID = '20000051'")
        Exec("INSERT INTO CHILD (STATEWICID, EVERBREASTFED, CURRENTLYBREASTFED, AMOUNTBREASTFEEDING, BFVERIFIEDDATE, CREATEUSERID, CREATEDTTM) VALUES ('20000051', 'Y', 'Y', '2', '{1:yyyy-MM-dd}', 'setup', '{0:yyyy-MM-dd}')", birth, Today)
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE, CERTASSIGNEDPRIORITY, AGENCYID, SERVICESITEID, CERTWICSTATUS, PHYSICALLYPRESENT, HIGHRISK, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES (51, '20000051', '{0:yyyy-MM-dd}', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}', '1', '010', '011', 'I', 'Y', 'N', 'setup', '{0:yyyy-MM-dd}', 'N')", Today, birth.AddYears(1).AddDays(-1))
        ' Her food prescriptions as Use Default makes them (009 DefaultPrescripton): one now, another from her first month.
        For Each rx In {Tuple.Create(Today, 1), Tuple.Create(birth.AddMonths(1), 4)}
            Exec("INSERT INTO FOODPRESCRIPTION (STATEWICID, PRESCRIPTIONDATE, WICSTATUS, FOODPRESCRIPTIONTYPEID, UPDATERECORD, CREATEUSERID, CREATEDTTM) VALUES ('20000051', '{0:yyyy-MM-dd}', 'I', 1, 'N', 'setup', '{1:yyyy-MM-dd}')", rx.Item1, Today)
            Exec("INSERT INTO FOODPRESCRIPTIONITEM (STATEWICID, PRESCRIPTIONDATE, FOODITEMID, ITEMQUANTITY, CREATEUSERID, CREATEDTTM) VALUES ('20000051', '{0:yyyy-MM-dd}', 103, {1}, 'setup', '{2:yyyy-MM-dd}')", rx.Item1, rx.Item2, Today)
        Next

        Dim process As New WIC.Windows.FoodInstruments.CheckProcess("011", "010")
        Dim site As New WIC.Utilities.ServiceSite
        site.AgencyId = "010" : site.ServiceSiteId = "011"
        process.ServiceSite = site
        process.IssuanceType = process.GetIssuanceTypeFromServiceSite("010", "011")
        Dim members = process.DetermineBenefits(process.GetQualifiedMembers(process.GetMembersInfos("10000051"), False, False), DateTime.MinValue, False, False)
        process.Mailed = False
        Instance.FoodInstrumentServiceAgent().SaveFoodInstrumentIssuances(process.DistributeFoodInstrumentsForHousehold(members, False), False)

        Dim months = mServer.NewHelper().ExecuteDataSet("SELECT s.FIRSTUSEDATE, SUM(i.ITEMQUANTITY) AS CANS FROM FOODINSTRUMENTSET s JOIN FOODINSTRUMENT f ON f.FOODINSTRUMENTSETID = s.FOODINSTRUMENTSETID JOIN FOODINSTRUMENTITEM i ON i.FOODINSTRUMENTID = f.FOODINSTRUMENTID WHERE s.STATEWICID = '20000051' AND i.DISTRIBUTIONITEMID = 203 GROUP BY s.FIRSTUSEDATE ORDER BY s.FIRSTUSEDATE").Tables(0)
        Assert.Equal({1, 4, 4}, months.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("CANS"))))
    End Sub

End Class
