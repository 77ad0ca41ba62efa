' Seeds an infant who is under a month old and partially breastfed, with her household, member,
' child, certification and risk-factor rows, then builds the default food prescription and saves
' it while a timer answers the dialogs this opens. The timer can tick during the save because
' WinForms timers fire from whatever message loop is running, including a modal dialog's loop.
' Afterwards the test reads back every saved prescription that holds food item 103 and checks the
' prescription dates, one such item per prescription, and the quantity totals.
Imports System.Windows.Forms
Imports WIC.ServiceAgents

''' <summary>
''' F2 an infant's certification, Food Prescription > Add (062 ctlFoodPrescription in the guided script): the default
''' (009 DefaultPrescripton, made by the system) adds a prescription for each of her later age categories, each with the
''' formula picked for her.
''' </summary>
Public Class InfantDefaultPrescriptionJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub APartiallyBreastfedInfantsLaterPrescriptionsEachCarryOneFormulaAndAreSaved()
        ' Born 20 days ago, so today's prescription falls under one month and the later ones start
        ' at her 1st, 4th, 6th and 9th months, as the date assertion expects.
        Dim birth = Today.AddDays(-20)
        AddHousehold("10000053")
        AddMember("20000053", "10000053", "Nina", birth, "I", 53, birth.AddYears(1))
        Exec("INSERT INTO CHILD (STATEWICID, EVERBREASTFED, CURRENTLYBREASTFED, AMOUNTBREASTFEEDING, BFVERIFIEDDATE, CREATEUSERID, CREATEDTTM) VALUES ('20000053', 'Y', 'Y', '2', '{0:yyyy-MM-dd}', 'setup', '{0:yyyy-MM-dd}')", Today)
        ' The certification runs from today to her first birthday, so each later age category
        ' falls inside it.
        Exec("INSERT INTO CERTCONTACT (CERTIFICATIONID, STATEWICID, CERTSTARTDATE, CERTEFFECTIVEDATE, CERTENDDATE, CERTASSIGNEDPRIORITY, AGENCYID, SERVICESITEID, CERTWICSTATUS, PHYSICALLYPRESENT, HIGHRISK, CREATEUSERID, CREATEDTTM, UPDATERECORD) VALUES (53, '20000053', '{0:yyyy-MM-dd}', '{0:yyyy-MM-dd}', '{1:yyyy-MM-dd}', '4', '010', '011', 'I', 'Y', 'N', 'setup', '{0:yyyy-MM-dd}', 'N')", Today, birth.AddYears(1))
        Exec("INSERT INTO RISKFACTOR (CERTIFICATIONID, RISKFACTORID, ASSIGNMENTMETHOD, HIGHRISK, WICSTATUS, AGECATEGORYID, AMOUNTBREASTFEEDING, AmountBreastfeeding2, CREATEUSERID, CREATEDTTM) VALUES (53, '401', 'C', 'N', 'I', '1', '2', '4', 'setup', '{0:yyyy-MM-dd}')", Today)
        Dim infant = Instance.ParticipantServicesAgent().GetParticipant("20000053")

        ' The user takes the formula offered in the picker and acknowledges the package's adjusted quantities.
        Dim defaults As WIC.Windows.FoodInstruments.DefaultPrescripton = Nothing
        ' Each open form is handled only once, so a picker whose OK click was only posted is not
        ' clicked again if it is still open on a later tick.
        Dim answered As New HashSet(Of Form)
        Using clock As New Timer()
            clock.Interval = 200
            AddHandler clock.Tick, Sub()
                                       ' The list is copied first because closing a form changes
                                       ' Application.OpenForms during the loop.
                                       For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                           If Not answered.Add(open) Then Continue For
                                           If TypeOf open Is WIC.Windows.FoodInstruments.frmFoodPrescriptionSelectFormula Then
                                               ' BeginInvoke posts the click so it runs after the
                                               ' tick handler returns, from the picker's own modal
                                               ' loop.
                                               open.BeginInvoke(New Action(AddressOf CType(open.Controls.Find("btnOK", True).Single(), Button).PerformClick))
                                           Else
                                               ' Every other dialog, such as the notice about the
                                               ' package's adjusted quantities, is just closed.
                                               open.Close()
                                           End If
                                       Next
                                   End Sub
            clock.Start()
            defaults = New WIC.Windows.FoodInstruments.DefaultPrescripton(infant, Today, "Add Food Prescription", False, True)
            ' This call blocks while the dialogs are modal; the timer above is what lets it
            ' return.
            defaults.AddToParticipantAndSave()
            clock.Stop()
        End Using

        ' The join matches items on both the participant and the prescription date, and the
        ' grouping gives one row per prescription with its count of item-103 lines and their
        ' summed quantity.
        Dim saved = mServer.NewHelper().ExecuteDataSet("SELECT p.PRESCRIPTIONDATE, COUNT(*) AS ITEMS, SUM(i.ITEMQUANTITY) AS CANS FROM FOODPRESCRIPTION p JOIN FOODPRESCRIPTIONITEM i ON i.STATEWICID = p.STATEWICID AND i.PRESCRIPTIONDATE = p.PRESCRIPTIONDATE WHERE p.STATEWICID = '20000053' AND i.FOODITEMID = 103 GROUP BY p.PRESCRIPTIONDATE ORDER BY p.PRESCRIPTIONDATE").Tables(0).Rows.Cast(Of DataRow)()
        ' Now (under 1 month), from her first month (1-3), her fourth (4-5), her sixth and ninth (6-11).
        Assert.Equal({Today, birth.AddMonths(1), birth.AddMonths(4), birth.AddMonths(6), birth.AddMonths(9)}, saved.Select(Function(r) CDate(r("PRESCRIPTIONDATE")).Date))
        Assert.All(saved, Sub(r) Assert.Equal(1, CInt(r("ITEMS"))))
        ' The totals are in date order: 1 for the current prescription, then 4, 5, 4 and 4 for the
        ' later ones.
        Assert.Equal({1, 4, 5, 4, 4}, saved.Select(Function(r) CInt(r("CANS"))))
    End Sub

End Class
