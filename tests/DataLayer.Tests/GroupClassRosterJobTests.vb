Imports System.Data

''' <summary>
''' The Group Class Roster (005 frmGenerateClassRoster) lists the clinic's classes of a day over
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

    ''' <summary>P8 Group Class Roster, OK on a day with no class (today): the window says so and stays open for another day
    ''' (Mono closed it as OK's own DialogResult was set, before btnOk_Click's reset to None).</summary>
    <Fact>
    Public Sub OkOnADayWithNoClassSaysSoAndKeepsTheRosterOpen()
        Dim told As Integer, stillOpen As Boolean
        Using roster As New WIC.Windows.Calendar.frmGenerateClassRoster With {.AgencyId = "010"}, user As New System.Windows.Forms.Timer With {.Interval = 300}
            ' The user clicks OK once the window is up, answers the message, then closes the window.
            AddHandler roster.Shown, Sub() roster.BeginInvoke(New Action(AddressOf CType(roster.Controls.Find("btnOk", True)(0), System.Windows.Forms.Button).PerformClick))
            AddHandler user.Tick, Sub()
                                      Dim box = System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().FirstOrDefault(Function(f) f.GetType().Name.Contains("MessageBox"))
                                      If box IsNot Nothing Then
                                          told += 1
                                          box.Controls.OfType(Of System.Windows.Forms.Button)().First().PerformClick()
                                      ElseIf told > 0 AndAlso roster.Visible Then
                                          stillOpen = True
                                          CType(roster.Controls.Find("btnClose", True)(0), System.Windows.Forms.Button).PerformClick()
                                      End If
                                  End Sub
            user.Start()
            roster.ShowDialog()
        End Using
        Assert.Equal(1, told)
        Assert.True(stillOpen)
    End Sub

    ''' <summary>P8 after a month arrow: the day Mono's selection was carried to with the months, clicked, lists its class (on
    ''' the walk the list stayed on the day active before the arrow, as the click did not change the selection).</summary>
    <Fact>
    Public Sub ADayClickedAfterAMonthArrowListsItsClass()
        Using roster As New WIC.Windows.Calendar.frmGenerateClassRoster With {.AgencyId = "010"}
            roster.Show()
            Dim calendar = CType(roster.Controls.Find("umvMultiCalendar", True)(0), System.Windows.Forms.MonthCalendar)
            Dim click = Sub(where As Func(Of System.Windows.Forms.MonthCalendar.HitTestInfo, Boolean))
                            Dim at = (From y In Enumerable.Range(0, calendar.Height) From x In Enumerable.Range(0, calendar.Width)
                                      Where where(calendar.HitTest(x, y)) Select New Drawing.Point(x, y)).First()
                            For Each name In {"OnMouseDown", "OnMouseUp"}
                                GetType(System.Windows.Forms.Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(calendar, {New System.Windows.Forms.MouseEventArgs(System.Windows.Forms.MouseButtons.Left, 1, at.X, at.Y, 0)})
                            Next
                        End Sub
            click(Function(hit) hit.HitArea = System.Windows.Forms.MonthCalendar.HitArea.NextMonthButton)
            Dim day As Date = calendar.SelectionStart
            Exec("INSERT INTO CLASSSCHEDULE (CLASSSCHEDULEID, AGENCYID, SERVICESITEID, APPOINTMENTRESOURCEID, CLASSTYPEID, CLASSDATE, CLASSTIME, DURATION, LANGUAGE, SEATAVAILABLE, SEATSFILLED, RESOURCECOLUMN) VALUES (6103, '010', '011', 2, 1, '{0:yyyy-MM-dd}', '1400', 60, '3', 8, 0, 1)", day)

            click(Function(hit) hit.HitArea = System.Windows.Forms.MonthCalendar.HitArea.Date AndAlso hit.Time.Date = day)

            Assert.EndsWith(day.ToString("MM/dd/yyyy"), roster.Controls.Find("lblGridTitle", True)(0).Text)
        End Using
    End Sub
End Class
