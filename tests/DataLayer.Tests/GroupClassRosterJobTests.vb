Imports System.Data

''' <summary>
''' Issues 55/51: the Group Class Roster (005 frmGenerateClassRoster) lists the clinic's classes of a day over
''' V_GROUPCLASS_ROSTER and prints the chosen class's enrolled participants from uspReportGetClassEnrollmentData.
''' </summary>
Public Class GroupClassRosterJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub TheDaysClassIsListedAndItsRosterHasBothEnrolledParticipants()
        Dim day As Date = Today.AddDays(40)
        Exec("INSERT INTO CLASSSCHEDULE (CLASSSCHEDULEID, AGENCYID, SERVICESITEID, APPOINTMENTRESOURCEID, CLASSTYPEID, CLASSDATE, CLASSTIME, DURATION, LANGUAGE, SEATAVAILABLE, SEATSFILLED, RESOURCECOLUMN) VALUES (5501, '010', '011', 2, 1, '{0:yyyy-MM-dd}', '1000', 45, '3', 10, 2, 1)", day)
        AddHousehold("55000001")
        AddMember("55000011", "55000001", "Mia", Today.AddYears(-25), "P")
        AddMember("55000012", "55000001", "Ava", Today.AddYears(-2), "C")
        For Each id In {"55000011", "55000012"}
            Exec("INSERT INTO CLASSENROLLMENT (ENROLLMENTID, STATEWICID, CLASSSCHEDULEID, HOUSEHOLDID, QUEUEDNOTICE, ENROLLMENTKEPT) VALUES ({0}, '{1}', 5501, '55000001', 'N', 'N')", CInt(id.Substring(6)) + 5500, id)
        Next
        Dim manager As New WIC.Calendar.CalendarManager()

        Dim classes = manager.GetGroupClassRosterList("010", "011", day).Cast(Of WIC.Calendar.GroupClassRosterListItem)()
        Assert.Equal({"5501:Healthy eating:Nutritionist:English"}, classes.Select(Function(c) c.ClassScheduleId & ":" & c.ClassTopic & ":" & c.ResourceName & ":" & c.Language))

        Dim rows = manager.GetClassEnrollmentReportData("5501").Tables(0).Rows.Cast(Of DataRow)()
        Assert.Equal({"Ava Lee:Healthy eating:1045", "Mia Lee:Healthy eating:1045"}, rows.Select(Function(r) r("FirstName") & " " & r("LastName") & ":" & r("ClassTopic") & ":" & CDate(r("ClassEnd")).ToString("HHmm")).OrderBy(Function(s) s))
    End Sub
End Class
