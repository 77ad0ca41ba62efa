' Drives the calendar service's business-day, business-hour, holiday, resource-schedule and class
' jobs against the central database of the WebServicesStandIn fixture. Results are read back from
' the service's XML answers (through Translator.fromXML or a typed DataSet's ReadXml) or straight
' from the central tables. Each test logs in online as clinic1 in the constructor, seeds the rows
' it needs with raw SQL, calls one service method and asserts on what was written or returned.
' Most tests offset their dates from mMonday by whole weeks, so their rows fall in different weeks
' of the shared database.
Imports System.Data
Imports WIC.ServiceAgents

''' <summary>MasterCalendar's jobs (M1, M2, M3, M4) as its windows call the calendar service, on the web services stand-in.</summary>
Public Class MasterCalendarJobTests
    Implements IClassFixture(Of WebServicesStandIn)

    Private ReadOnly mServices As WebServicesStandIn
    ' A Monday two years on, past the business days of the shipped data.
    Private ReadOnly mMonday As Date = Today.AddYears(2).AddDays(7 - CInt(Today.AddYears(2).DayOfWeek) + 1)

    Public Sub New(services As WebServicesStandIn)
        mServices = services
        ' xUnit builds a new instance of the class for each test, so this login runs before every
        ' test against the one shared fixture.
        mServices.WorkOnlineAs("clinic1", "Clinic123!")
    End Sub

    <Fact>
    Public Sub BusinessDaysAreDefinedOnTheDaysSelectedButNotOnAHoliday()
        ' The Tuesday of the week is made a holiday for the clinic before the days are saved, so
        ' the save has to skip it.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO HOLIDAY (AGENCYID, SERVICESITEID, HOLIDAYDATE, DESCRIPTION) VALUES ('010', '011', '" & mMonday.AddDays(1).ToString("yyyy-MM-dd") & "', 'Founders Day')")

        ' Days 1,2,3 follow DayOfWeek numbering, where Monday is 1, so over Monday to Sunday they
        ' pick Monday, Tuesday and Wednesday. With Tuesday a holiday only two dates remain, which
        ' both the answer text and the read-back show.
        Dim answer As String = ServiceInstance.CalendarServices.SaveBusinessDays("010", "011", mMonday, mMonday.AddDays(6), "1,2,3", "1,2,3,4,5")

        Dim days As New WIC.Calendar.BusinessDays()
        ' fromXML fills the collection, passed as BusinessObjectCollection, from the XML string
        ' the service returns.
        Call New Translator().fromXML(ServiceInstance.CalendarServices.GetBusinessDays("010", "011", mMonday, mMonday.AddDays(6)), CType(days, BusinessObjectCollection))
        ' Dates are compared without their time part and sorted, so the order and times the
        ' service returns do not matter.
        Assert.Equal({mMonday, mMonday.AddDays(2)}, days.Cast(Of WIC.Calendar.BusinessDay)().Select(Function(d) d.BusinessDate.Date).OrderBy(Function(d) d))
        Assert.Contains("2 business days defined", answer)
    End Sub

    <Fact>
    Public Sub ASaturdayDefinedCentrallyWithAResourceIsFoundByTheClinicAfterTheLoginsUpdateCopiesItIntoTheLocalDatabase()
        ' Twelve days after mMonday is the Saturday of the following week, which day number 6
        ' selects.
        Dim saturday As Date = mMonday.AddDays(12)
        ServiceInstance.CalendarServices.SaveBusinessDays("010", "011", saturday, saturday, "6", "1,2,3,4,5")
        ServiceInstance.CalendarServices.DefineBusinessHours("010", "011", saturday, saturday, "0900", "1200", "1,2,3,4,5", "6", True)
        ' The day, its hours and then resource 2's schedule are defined in that order, each for
        ' the one Saturday from 0900 to 1200.
        ServiceInstance.CalendarServices.DefineResourceSchedules("010", "011", saturday, saturday, "1,2,3,4,5", "6", "0900", "1200", "2")
        ' The login's update of an online workstation copies the catalogued tables into its local database where the
        ' LocalDB marker is; it saves the settings, after which they are read from the programs' folder: they are put there.
        Dim marker As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(WIC.LocalCache.LocalReferenceData).Assembly.Location), "LocalDB")
        ' made is true only when the test itself creates the marker, so Finally deletes a marker
        ' only if it was made here.
        Dim made As Boolean = Not IO.File.Exists(marker)
        Dim settingsFile As String = IO.Path.Combine(WIC.Common.Utilities.SettingsPath, "SessionSettings.xml")
        ' The existing settings text, or Nothing when there was no file, is kept so Finally can
        ' restore or remove the file.
        Dim previous As String = If(IO.File.Exists(settingsFile), IO.File.ReadAllText(settingsFile), Nothing)
        Dim settings As WIC.Common.SessionSettings = WIC.Common.SessionSettings.Load()
        ' A directory named with a new GUID under the temp folder keeps this run's local database
        ' apart from any other.
        settings.LocalDataPath = IO.Path.Combine(IO.Path.GetTempPath(), "wic-localdata-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(settings.LocalDataPath)
        If made Then IO.File.WriteAllText(marker, "")
        Try
            Using writer As New IO.StreamWriter(settingsFile)
                Call New Xml.Serialization.XmlSerializer(GetType(WIC.Common.SessionSettings)).Serialize(writer, settings)
            End Using
            ' Load(True) runs after the file is written, so the settings now on disk, with the
            ' temp LocalDataPath, are in place before RetrieveUpdates.
            WIC.Common.SessionSettings.Load(True)
            Call New WIC.LocalCache.LocalReferenceData().RetrieveUpdates()
        Finally
            ' Cleanup runs even when the update throws: the marker, the temp directory and the
            ' settings file are put back as they were, and the clinic1 online login is made again
            ' before the assertions.
            If made Then IO.File.Delete(marker)
            IO.Directory.Delete(settings.LocalDataPath, True)
            If previous Is Nothing Then IO.File.Delete(settingsFile) Else IO.File.WriteAllText(settingsFile, previous)
            mServices.WorkOnlineAs("clinic1", "Clinic123!")
        End Try

        ' Both lookups go through CalendarManager; the Saturday must have one business day and
        ' exactly one schedule, for resource 2.
        Assert.Equal(1, New WIC.Calendar.CalendarManager().GetBusinessDays("010", "011", saturday, saturday).Count)
        Assert.Equal(2, New WIC.Calendar.CalendarManager().GetResourceSchedules("010", "011", saturday, saturday).Cast(Of WIC.Calendar.ResourceSchedule)().Single().AppointmentResourceId)
    End Sub

    <Fact>
    Public Sub ResourceSchedulesAreWrittenForAFreeResourceAndAConflictIsLoggedForABusyOne()
        ' Resource 7 is new and has no schedule, so it is the free resource; resource 1 in the
        ' list is the one the test expects to be busy.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO APPOINTMENTRESOURCE (APPOINTMENTRESOURCEID, AGENCYID, NAME, RESOURCELEVEL, APPOINTMENTSVIEWABLE, NODELETE, ACTIVE, SortOrder) VALUES (7, '010', 'Peer Counselor', 'C', 'Y', 'N', 'Y', 7)")
        ' Worked example: with today a Wednesday this adds 14 - 3 + 1 = 12 days, so the result is
        ' always a Monday nine to fifteen days ahead.
        Dim monday As Date = Today.AddDays(14 - CInt(Today.DayOfWeek) + 1)

        Dim log As New WIC.Common.Log()
        ' Day list "1" limits the seven-day range to its Monday; the answer is a log that fromXML
        ' loads into log.
        Call New Translator().fromXML(ServiceInstance.CalendarServices.DefineResourceSchedules("010", "011", monday, monday.AddDays(6), "1,2,3,4,5", "1", "0900", "1100", "1,7"), CType(log, BusinessObjectCollection))

        Dim written = mServices.NewCentralHelper().ExecuteDataSet("SELECT STARTTIME, ENDTIME FROM RESOURCESCHEDULE WHERE APPOINTMENTRESOURCEID = 7").Tables(0).Rows.Cast(Of DataRow)()
        ' Single requires exactly one row for resource 7, matching the one Monday in the range.
        Assert.Equal({"0900", "1100"}, {written.Single()("STARTTIME"), written.Single()("ENDTIME")})
        ' A logged conflict begins with the date as MM/dd/yyyy followed by " - ".
        Assert.Contains(monday.ToString("MM/dd/yyyy") & " - ", log.ToString())
    End Sub

    <Fact>
    Public Sub CopyingAScheduleToAnotherClinicCopiesTheDaysAndTheirHoursButNotOntoAHoliday()
        Dim helper = mServices.NewCentralHelper()
        For Each day As Date In {mMonday.AddDays(14), mMonday.AddDays(15)}
            ' Clinic 011 gets the Monday and Tuesday two weeks after mMonday as business days,
            ' each with hours 0830 to 1630.
            helper.ExecuteNonQuery("INSERT INTO BUSINESSDAY (AGENCYID, SERVICESITEID, BUSINESSDATE) VALUES ('010', '011', '" & day.ToString("yyyy-MM-dd") & "')")
            helper.ExecuteNonQuery("INSERT INTO BUSINESSHOUR (AGENCYID, SERVICESITEID, BUSINESSDATE, STARTTIME, ENDTIME) VALUES ('010', '011', '" & day.ToString("yyyy-MM-dd") & "', '0830', '1630')")
        Next
        ' The target clinic 012 has the Tuesday as a holiday, so only the Monday is expected to be
        ' copied.
        helper.ExecuteNonQuery("INSERT INTO HOLIDAY (AGENCYID, SERVICESITEID, HOLIDAYDATE, DESCRIPTION) VALUES ('010', '012', '" & mMonday.AddDays(15).ToString("yyyy-MM-dd") & "', 'Founders Day')")

        ServiceInstance.CalendarServices.CopyClinicSchedule("010", "011", "012", mMonday.AddDays(14), mMonday.AddDays(15))

        ' Single fails if the Tuesday's hours were copied as well or if the Monday's were not.
        Dim copied = helper.ExecuteDataSet("SELECT BUSINESSDATE, STARTTIME, ENDTIME FROM BUSINESSHOUR WHERE SERVICESITEID = '012' AND BUSINESSDATE >= '" & mMonday.AddDays(14).ToString("yyyy-MM-dd") & "'").Tables(0).Rows.Cast(Of DataRow)().Single()
        ' CObj makes both array literals Object arrays, so the date and the two times compare
        ' element by element.
        Assert.Equal({mMonday.AddDays(14), CObj("0830"), CObj("1630")}, {CDate(copied("BUSINESSDATE")).Date, copied("STARTTIME"), copied("ENDTIME")})
    End Sub

    <Fact>
    Public Sub TheClinicDetailCalendarListsEachResourcesHoursAndEveryDayOfTheRange()
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO RESOURCESCHEDULE (AGENCYID, SERVICESITEID, APPOINTMENTRESOURCEID, AVAILABILITYDATE, STARTTIME, ENDTIME, AVAILABILITYCOLUMNS) VALUES ('010', '011', 2, '" & mMonday.ToString("yyyy-MM-dd") & "', '0900', '1200', 1)")

        Dim detail As New WIC.Calendar.dsClinicDetail()
        ' Clinics go as one comma-separated string and the dates as short date strings; the
        ' returned XML is read into the typed dsClinicDetail.
        detail.ReadXml(New IO.StringReader(ServiceInstance.CalendarServices.GetCalendarClinicDetail("010", "000,011", mMonday.ToShortDateString(), mMonday.AddDays(6).ToShortDateString())))

        Dim hours As DataRow = detail.ClinicDetail.Rows.Cast(Of DataRow)().Single()
        ' The one row is the schedule seeded for resource 2, joined to the resource's name and the
        ' clinic's name.
        Assert.Equal({"Nutritionist", "0900", "1200", "Central Clinic"}, {hours("NAME"), hours("STARTTIME"), hours("ENDTIME"), hours("SERVICESITENAME")})
        ' Monday through the following Sunday inclusive gives seven calendar dates, whether or not
        ' a day has hours.
        Assert.Equal(7, detail.CalendarDates.Rows.Count)
    End Sub

    <Fact>
    Public Sub TheGroupClassCalendarListsTheClassesOfTheClinicsChosenInTheMonths()
        ' A class for resource 1 on the Wednesday of mMonday's week, at 1000.
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO CLASSSCHEDULE (CLASSSCHEDULEID, AGENCYID, SERVICESITEID, APPOINTMENTRESOURCEID, CLASSTYPEID, CLASSDATE, CLASSTIME, DURATION, LANGUAGE, SEATAVAILABLE) VALUES (901, '010', '011', 1, 1, '" & mMonday.AddDays(2).ToString("yyyy-MM-dd") & "', '1000', 30, '3', 10)")
        ' The range starts on the first of mMonday's month and ends one month later.
        Dim start As New Date(mMonday.Year, mMonday.Month, 1)

        Dim classes As New WIC.Calendar.GroupClassCalendarListItems()
        Call New Translator().fromXML(ServiceInstance.CalendarServices.GetGroupClassCalendarList("010", start, start.AddMonths(1), New Object() {"011"}), CType(classes, BusinessObjectCollection))

        Dim item As WIC.Calendar.GroupClassCalendarListItem = classes.Cast(Of WIC.Calendar.GroupClassCalendarListItem)().Single()
        Assert.Equal({"1000", "Nurse"}, {item.ClassTime, item.ResourceName})
    End Sub

    <Fact>
    Public Sub AHolidayOfAllClinicsEditedTakesTheNewDescriptionForEachClinic()
        Dim day As Date = mMonday.AddDays(21)
        ServiceInstance.CalendarServices.SaveHolidays("010", New Object() {"011", "012"}, day, "Founders Day")

        ServiceInstance.CalendarServices.SaveHolidays("010", New Object() {"011", "012"}, day, "Founders Day Observed")

        Dim saved = mServices.NewCentralHelper().ExecuteDataSet("SELECT SERVICESITEID, DESCRIPTION FROM HOLIDAY WHERE HOLIDAYDATE = '" & day.ToString("yyyy-MM-dd") & "' ORDER BY SERVICESITEID").Tables(0).Rows.Cast(Of DataRow)()
        ' Two rows in all, one per clinic and both with the new text, show that the second save
        ' updated the holiday rather than adding a row.
        Assert.Equal({"011 Founders Day Observed", "012 Founders Day Observed"}, saved.Select(Function(r) r("SERVICESITEID") & " " & r("DESCRIPTION")))
    End Sub

    <Fact>
    Public Sub NarrowedHoursThatNowStartAfterAResourcesScheduleAreFoundToCutIntoIt()
        Dim day As Date = mMonday.AddDays(28)
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO RESOURCESCHEDULE (AGENCYID, SERVICESITEID, APPOINTMENTRESOURCEID, AVAILABILITYDATE, STARTTIME, ENDTIME, AVAILABILITYCOLUMNS) VALUES ('010', '011', 2, '" & day.ToString("yyyy-MM-dd") & "', '0900', '1100', 1)")
        Dim hour As New WIC.Calendar.BusinessHour()
        hour.AgencyId = "010"
        hour.ClinicId = "011"
        hour.BusinessDate = day
        ' The hour uses the dialog's "hh:mm AM" form, while the stored schedule uses HHmm.
        hour.StartTime = "08:00 AM"
        hour.EndTime = "05:00 PM"

        Using dialog As New MasterCalendar.frmUpdateBusinessHours()
            dialog.BusinessHour = hour
            ' Controls.Find with True searches nested controls, and Single requires exactly one
            ' control with that name.
            dialog.Controls.Find("umeStartTime", True).Single().Text = "10:00 AM"
            dialog.Controls.Find("umeEndTime", True).Single().Text = "05:00 PM"

            ' ResourcesSchedulesExist is not public, so it is reached by reflection. The new 10:00
            ' AM start is after the schedule's 0900 start, so it must return True.
            Assert.True(CBool(GetType(MasterCalendar.frmUpdateBusinessHours).GetMethod("ResourcesSchedulesExist", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dialog, Nothing)))
        End Using
    End Sub

    <Fact>
    Public Sub HoursNarrowedToCloseBeforeAnAppointmentEndsAreFoundToCutIntoIt()
        Dim day As Date = mMonday.AddDays(35)
        mServices.NewCentralHelper().ExecuteNonQuery("INSERT INTO APPOINTMENT (APPOINTMENTID, AGENCYID, SERVICESITEID, APPOINTMENTDATE, APPOINTMENTTIME, APPOINTMENTTYPEID, APPOINTMENTRESOURCEID, STATEWICID, HOUSEHOLDID, DURATION, RESOURCECOLUMN, APPOINTMENTKEPT) VALUES (13701, '010', '011', '" & day.ToString("yyyy-MM-dd") & "', '1545', 1, 1, '20000001', '10000001', 30, 1, 'N')")

        ' As frmUpdateBusinessHours asks when 8:00 AM-5:00 PM closes at 4:00 PM instead: the 3:45 PM appointment runs to 4:15 PM.
        Assert.True(ServiceInstance.CalendarServices.AppointmentsScheduledForDateTime("010", "011", day, "1600", "1700"))
        ' 1615 is exactly where the appointment ends, so a window starting there does not overlap
        ' it.
        Assert.False(ServiceInstance.CalendarServices.AppointmentsScheduledForDateTime("010", "011", day, "1615", "1700"))
    End Sub

End Class
