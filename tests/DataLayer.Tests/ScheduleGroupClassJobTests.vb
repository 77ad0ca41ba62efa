''' <summary>
''' M2/P4: Schedule Group Class (005 frmScheduleGroupClass) lists a clinic's classes of a day through
''' CalendarManager.GetClassSchedules over V_CLASSSCHEDULES, with the members enrolled in them.
''' </summary>
Public Class ScheduleGroupClassJobTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub TheClinicsClassOfTheDayIsListedWithBothMembersEnrolled()
        Dim day As Date = Today.AddDays(41)
        Exec("INSERT INTO CLASSSCHEDULE (CLASSSCHEDULEID, AGENCYID, SERVICESITEID, APPOINTMENTRESOURCEID, CLASSTYPEID, CLASSDATE, CLASSTIME, DURATION, LANGUAGE, SEATAVAILABLE, SEATSFILLED, RESOURCECOLUMN) VALUES (6201, '010', '011', 2, 1, '{0:yyyy-MM-dd}', '1000', 60, '3', 10, 2, 1)", day)
        AddHousehold("62000001")
        AddMember("62000011", "62000001", "Mia", Today.AddYears(-25), "P")
        AddMember("62000012", "62000001", "Ava", Today.AddYears(-2), "C")
        For Each id In {"62000011", "62000012"}
            ' Enrolment ids come from the member id's last two digits: 62000011 gives 11 + 6200 =
            ' 6211, and 62000012 gives 6212.
            Exec("INSERT INTO CLASSENROLLMENT (ENROLLMENTID, STATEWICID, CLASSSCHEDULEID, HOUSEHOLDID, QUEUEDNOTICE, ENROLLMENTKEPT) VALUES ({0}, '{1}', 6201, '62000001', 'N', 'N')", CInt(id.Substring(6)) + 6200, id)
        Next

        ' The call is narrowed to agency 010, site 011, household 62000001 and the class day, and
        ' it yields one item per enrolled member.
        Dim items = New WIC.Calendar.CalendarManager().GetClassSchedules("010", "011", "62000001", day).Cast(Of WIC.Calendar.ClassScheduleListItem)()

        ' The items are sorted, so their order does not matter. The topic, resource and language
        ' names come from the ids stored in the class row.
        Assert.Equal({"6201:Healthy eating:Nutritionist:English:1000:62000011:Mia Lee", "6201:Healthy eating:Nutritionist:English:1000:62000012:Ava Lee"},
                     items.Select(Function(c) c.ClassScheduleId & ":" & c.ClassTopic & ":" & c.ResourceName & ":" & c.Language & ":" & c.ClassTime & ":" & c.StateWicId & ":" & c.MemberName).OrderBy(Function(s) s))
    End Sub
End Class
