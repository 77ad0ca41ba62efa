' Builds a list of high-risk participant rows for a state office report by running the stored
' procedure dbo.uspGetHighRiskParticipants twice, once to read its first result set and once to
' read its second, and copying every row of each into a ParticipantHighRiskListItem. Rows come
' back only for the WICNewParticipants report kind; any other kind returns an empty collection.
' The method shares DBHelper's connection and, when one is open, its transaction. On failure it
' calls DBUtil.Rollback and rethrows. Afterwards it closes the connection only when no transaction
' is open, so a caller's transaction can keep using it.
#Region "Imports"

Imports System.Data.SqlClient
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.SQLServer
Imports Wic.Common
Imports System.Collections.Generic
Imports System.Collections.ObjectModel

#End Region

Partial Public Class ParticipantManager
    Inherits BusinessManagerBase

#Region " Private Constants "

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Returns the rows from the first result set followed by those from the second, all in one
    ''' collection. The month and year go to the procedure as given, with no range check here. If
    ''' any database call or column conversion fails, nothing is returned and the exception reaches
    ''' the caller after the rollback call.
    ''' </summary>
    Public Function GetHighRiskParticipants(ByVal agencyId As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As WIC.Common.StateOfficeReportEnum) As ParticipantHighRiskListItems

        ' Shared by both loops of whichever branch runs, so rows from the two result sets end up
        ' in one collection in read order. It stays empty when the report kind does not match.
        Dim HighRiskParticipants As New ParticipantHighRiskListItems()
        Dim HighRiskParticipant As ParticipantHighRiskListItem
        Dim certStatusCategory As String = String.Empty
        ' Both commands start as Nothing so the Finally block can tell which ones were created and
        ' dispose only those.
        Dim command As SqlCommand = Nothing
        Dim command1 As SqlCommand = Nothing

        Try
            ' Any other StateOfficeReportEnum value skips every database call and falls through to
            ' return the empty collection; the Finally block then finds both commands still
            ' Nothing.
            If (rBy = StateOfficeReportEnum.WICNewParticipants) Then

                ' InStr is 1-based and returns 0 when the comma is absent. So "12,15" gives 3 and
                ' takes this branch, while "12" gives 0 and takes the Else branch, as does
                ' Nothing. Both branches build the same command with the same parameters and read
                ' the same two result sets.
                If (InStr(clinicIds, ",") > 0) Then
                    command = New SqlCommand("dbo.uspGetHighRiskParticipants")
                    command.CommandType = CommandType.StoredProcedure
                    ' No size is given, so the parameter size follows the string length and the
                    ' whole comma-separated list is sent.
                    command.Parameters.Add("@pServiceSiteIds", SqlDbType.VarChar).Value = clinicIds
                    ' The size of 3 caps what is sent for the agency id; a longer value is cut to
                    ' its first three characters.
                    command.Parameters.Add("@pAgencyId", SqlDbType.VarChar, 3).Value = agencyId
                    command.Parameters.Add("@pSelectedMonth", SqlDbType.Int).Value = SelectedMonth
                    command.Parameters.Add("@pSelectedYear", SqlDbType.Int).Value = SelectedYear

                    ' SqlClient rejects a command run on a connection with a pending local
                    ' transaction unless the command carries that transaction. So the command has
                    ' to join DBHelper's transaction whenever one is open.
                    If (DBHelper.inTransaction) Then
                        command.Transaction = DBHelper.Transaction
                    End If

                    ' The command runs on DBHelper's shared connection. From this execution only
                    ' the first table of the returned DataSet is used.
                    Dim dtHRP As DataSet = DBUtil.ExecuteDataSet(command, DBHelper.DatabaseConnection)

                    ' The first result set of the procedure. If the procedure returned no result
                    ' set at all, this index throws IndexOutOfRangeException.
                    Dim tempdatatable As DataTable = dtHRP.Tables(0)

                    'Proccess the datarow collection retreived from the database
                    Dim rowCount As Integer = 0
                    Dim tempdatarow As DataRow
                    ' Each row becomes exactly one list item. An empty result set adds nothing and
                    ' the code moves on to the second execution.
                    For Each tempdatarow In tempdatatable.Rows
                        'Create an instance of the HighRiskParticipantListItem class
                        HighRiskParticipant = New ParticipantHighRiskListItem()
                        'Store the values of returned from the procedure to object properties
                        If tempdatarow("MEMBERNAME") IsNot DBNull.Value Then 'ParticipantManager
                            ' DBNull.Value is a singleton, so the reference test IsNot works. When
                            ' a column is null the property keeps its default. A column name the
                            ' result set lacks throws ArgumentException instead.
                            HighRiskParticipant.ParticipantName = CType(tempdatarow("MEMBERNAME"), String)
                        End If
                        If tempdatarow("AGENCYID") IsNot DBNull.Value Then 'ParticipantManager
                            ' WicCategory first takes the agency id and is replaced by WicStatus
                            ' further down when that is not null. For example, AGENCYID "012" with
                            ' a null WicStatus leaves WicCategory as "012".
                            HighRiskParticipant.WicCategory = CType(tempdatarow("AGENCYID"), String)
                        End If
                        If tempdatarow("DATEOFBIRTH") IsNot DBNull.Value Then 'ParticipantManager
                            ' CDate converts the boxed value; a value that is not a date or date
                            ' string throws InvalidCastException and lands in the Catch block.
                            HighRiskParticipant.DOB = CDate(tempdatarow("DATEOFBIRTH"))
                        End If
                        If tempdatarow("PHONENUMBER") IsNot DBNull.Value Then 'ParticipantManager
                            ' CStr also turns a numeric phone column into its text form, so the
                            ' column need not be a string type.
                            HighRiskParticipant.PhoneNumber = CStr(tempdatarow("PHONENUMBER"))
                        End If
                        If tempdatarow("STATEWICID") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.StateWicID = CType(tempdatarow("STATEWICID"), String)
                        End If
                        If tempdatarow("HIGHRISKREASON") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.HighRiskReason = CType(tempdatarow("HIGHRISKREASON"), String)
                        End If
                        If tempdatarow("APPOINTMENTTIME") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.AppointmentTime = CType(tempdatarow("APPOINTMENTTIME"), String)
                        End If
                        If tempdatarow("DESCRIPTION") IsNot DBNull.Value Then 'ParticipantManager
                            ' The DESCRIPTION column is what fills NextAppointment.
                            HighRiskParticipant.NextAppointment = CType(tempdatarow("DESCRIPTION"), String)
                        End If


                        If tempdatarow("MAILADDRESS") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.MailAddress = CType(tempdatarow("MAILADDRESS"), String)
                        End If
                        If tempdatarow("MAILCITY") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.MailCity = CType(tempdatarow("MAILCITY"), String)
                        End If
                        If tempdatarow("MailSTATE") IsNot DBNull.Value Then 'ParticipantManager
                            ' The mixed-case name still matches because DataRow name lookup falls
                            ' back to a case-insensitive match when no exact match exists.
                            HighRiskParticipant.MailState = CType(tempdatarow("MailSTATE"), String)
                        End If
                        If tempdatarow("ZIPCODE") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.MailZip = CType(tempdatarow("ZIPCODE"), String)
                        End If
                        If tempdatarow("AGENCYID") IsNot DBNull.Value Then 'ParticipantManager
                            ' AGENCYID is read a second time, here into AgencyID, which unlike
                            ' WicCategory is not overwritten later.
                            HighRiskParticipant.AgencyID = CType(tempdatarow("AGENCYID"), String)
                        End If
                        If tempdatarow("NAME") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.AgencyName = CType(tempdatarow("NAME"), String)
                        End If
                        If tempdatarow("CLINICID") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.ClinicID = CType(tempdatarow("CLINICID"), String)
                        End If
                        If tempdatarow("SERVICESITENAME") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.ClinicName = CType(tempdatarow("SERVICESITENAME"), String)
                        End If
                        If tempdatarow("APPOINTMENTDATE") IsNot DBNull.Value Then
                            ' CType to Date needs a date value or a convertible string in the
                            ' column.
                            HighRiskParticipant.AppointmentDate = CType(tempdatarow("APPOINTMENTDATE"), Date)
                        End If
                        If tempdatarow("WicStatus") IsNot DBNull.Value Then
                            ' Runs after the AGENCYID assignment, so a non-null WicStatus always
                            ' wins for WicCategory.
                            HighRiskParticipant.WicCategory = CType(tempdatarow("WicStatus"), String)
                        End If
                        ' Unlike the other columns, this one has no DBNull check. A null
                        ' WithAppointment makes CType to String throw InvalidCastException, which
                        ' aborts the whole list through the Catch block.
                        HighRiskParticipant.WithAppointment = CType(tempdatarow("WithAppointment"), String)
                        If tempdatarow("CERTENDDATE") IsNot DBNull.Value Then
                            HighRiskParticipant.CertEndDate = CType(tempdatarow("CERTENDDATE"), Date)
                        End If

                        If tempdatarow("CERTEFFECTIVEDATE") IsNot DBNull.Value Then
                            ' The effective and end dates are copied independently, so an item may
                            ' carry one without the other.
                            HighRiskParticipant.CertEffectiveDate = CType(tempdatarow("CERTEFFECTIVEDATE"), Date)
                        End If
                        'Add the list item to the collection object if HighRisk Participant
                        HighRiskParticipants.Add(HighRiskParticipant)
                    Next

                    'Added to Future Appointment
                    command1 = New SqlCommand("dbo.uspGetHighRiskParticipants")
                    command1.CommandType = CommandType.StoredProcedure
                    command1.Parameters.Add("@pServiceSiteIds", SqlDbType.VarChar).Value = clinicIds
                    command1.Parameters.Add("@pAgencyId", SqlDbType.VarChar, 3).Value = agencyId
                    command1.Parameters.Add("@pSelectedMonth", SqlDbType.Int).Value = SelectedMonth
                    command1.Parameters.Add("@pSelectedYear", SqlDbType.Int).Value = SelectedYear

                    If (DBHelper.inTransaction) Then
                        command1.Transaction = DBHelper.Transaction
                    End If

                    ' The same procedure runs again with identical parameter values on the same
                    ' connection. Only the second table of this new DataSet is used.
                    Dim dtHRP1 As DataSet = DBUtil.ExecuteDataSet(command1, DBHelper.DatabaseConnection)

                    ' Requires the procedure to return at least two result sets; with only one,
                    ' Tables(1) throws IndexOutOfRangeException after the first loop has already
                    ' filled the collection.
                    Dim tempdatatable1 As DataTable = dtHRP1.Tables(1)

                    'Proccess the datarow collection retreived from the database
                    Dim tempdatarow1 As DataRow
                    ' These items are appended after all items from the first result set, so
                    ' callers see the first table's rows first, then the second table's.
                    For Each tempdatarow1 In tempdatatable1.Rows
                        'Create an instance of the HighRiskParticipantListItem class
                        HighRiskParticipant = New ParticipantHighRiskListItem()
                        'Store the values of returned from the procedure to object properties
                        If tempdatarow1("MEMBERNAME") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.ParticipantName = CType(tempdatarow1("MEMBERNAME"), String)
                        End If
                        If tempdatarow1("AGENCYID") IsNot DBNull.Value Then 'ParticipantManager
                            ' As in the first loop, the agency id is a fallback for WicCategory
                            ' until WicStatus is read.
                            HighRiskParticipant.WicCategory = CType(tempdatarow1("AGENCYID"), String)
                        End If
                        If tempdatarow1("DATEOFBIRTH") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.DOB = CDate(tempdatarow1("DATEOFBIRTH"))
                        End If
                        If tempdatarow1("PHONENUMBER") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.PhoneNumber = CStr(tempdatarow1("PHONENUMBER"))
                        End If
                        If tempdatarow1("STATEWICID") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.StateWicID = CType(tempdatarow1("STATEWICID"), String)
                        End If
                        If tempdatarow1("HIGHRISKREASON") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.HighRiskReason = CType(tempdatarow1("HIGHRISKREASON"), String)
                        End If
                        If tempdatarow1("APPOINTMENTTIME") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.AppointmentTime = CType(tempdatarow1("APPOINTMENTTIME"), String)
                        End If
                        If tempdatarow1("DESCRIPTION") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.NextAppointment = CType(tempdatarow1("DESCRIPTION"), String)
                        End If
                        If tempdatarow1("MAILADDRESS") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.MailAddress = CType(tempdatarow1("MAILADDRESS"), String)
                        End If
                        If tempdatarow1("MAILCITY") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.MailCity = CType(tempdatarow1("MAILCITY"), String)
                        End If
                        If tempdatarow1("MailSTATE") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.MailState = CType(tempdatarow1("MailSTATE"), String)
                        End If
                        If tempdatarow1("ZIPCODE") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.MailZip = CType(tempdatarow1("ZIPCODE"), String)
                        End If
                        If tempdatarow1("AGENCYID") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.AgencyID = CType(tempdatarow1("AGENCYID"), String)
                        End If
                        If tempdatarow1("NAME") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.AgencyName = CType(tempdatarow1("NAME"), String)
                        End If
                        If tempdatarow1("CLINICID") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.ClinicID = CType(tempdatarow1("CLINICID"), String)
                        End If
                        If tempdatarow1("SERVICESITENAME") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.ClinicName = CType(tempdatarow1("SERVICESITENAME"), String)
                        End If
                        If tempdatarow1("APPOINTMENTDATE") IsNot DBNull.Value Then
                            HighRiskParticipant.AppointmentDate = CType(tempdatarow1("APPOINTMENTDATE"), Date)
                        End If
                        If tempdatarow1("WicStatus") IsNot DBNull.Value Then
                            ' A non-null WicStatus replaces the agency id placed in WicCategory
                            ' above.
                            HighRiskParticipant.WicCategory = CType(tempdatarow1("WicStatus"), String)
                        End If
                        If tempdatarow1("CERTENDDATE") IsNot DBNull.Value Then
                            HighRiskParticipant.CertEndDate = CType(tempdatarow1("CERTENDDATE"), Date)
                        End If

                        If tempdatarow1("CERTEFFECTIVEDATE") IsNot DBNull.Value Then
                            HighRiskParticipant.CertEffectiveDate = CType(tempdatarow1("CERTEFFECTIVEDATE"), Date)
                        End If
                        ' Here WithAppointment is set after the certificate dates, but it is still
                        ' read without a DBNull check, so a null value throws.
                        HighRiskParticipant.WithAppointment = CType(tempdatarow1("WithAppointment"), String)
                        'Add the list item to the collection object if HighRisk Participant
                        HighRiskParticipants.Add(HighRiskParticipant)
                    Next

                Else

                    ' The single-clinic path, taken when clinicIds has no comma. It sends the same
                    ' four parameters as the multi-clinic path.
                    command = New SqlCommand("dbo.uspGetHighRiskParticipants")
                    command.CommandType = CommandType.StoredProcedure
                    command.Parameters.Add("@pServiceSiteIds", SqlDbType.VarChar).Value = clinicIds
                    command.Parameters.Add("@pAgencyId", SqlDbType.VarChar, 3).Value = agencyId
                    command.Parameters.Add("@pSelectedMonth", SqlDbType.Int).Value = SelectedMonth
                    command.Parameters.Add("@pSelectedYear", SqlDbType.Int).Value = SelectedYear


                    ' Same transaction rule as the multi-clinic path: the command must join the
                    ' open transaction or SqlClient refuses to run it.
                    If (DBHelper.inTransaction) Then
                        command.Transaction = DBHelper.Transaction
                    End If

                    Dim dtHRP As DataSet = DBUtil.ExecuteDataSet(command, DBHelper.DatabaseConnection)

                    ' First result set of this execution; the second is read after the next call.
                    Dim tempdatatable As DataTable = dtHRP.Tables(0)

                    'Proccess the datarow collection retreived from the database
                    Dim rowCount As Integer = 0
                    Dim tempdatarow As DataRow
                    ' One item per row, built with the same column mapping and null handling as
                    ' the multi-clinic path.
                    For Each tempdatarow In tempdatatable.Rows
                        'Create an instance of the HighRiskParticipantListItem class
                        HighRiskParticipant = New ParticipantHighRiskListItem()
                        'Store the values of returned from the procedure to object properties
                        If tempdatarow("MEMBERNAME") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.ParticipantName = CType(tempdatarow("MEMBERNAME"), String)
                        End If
                        If tempdatarow("AGENCYID") IsNot DBNull.Value Then 'ParticipantManager
                            ' Fallback value for WicCategory until WicStatus is checked below.
                            HighRiskParticipant.WicCategory = CType(tempdatarow("AGENCYID"), String)
                        End If
                        If tempdatarow("DATEOFBIRTH") IsNot DBNull.Value Then 'ParticipantManager
                            ' A non-date value here throws and aborts the whole result.
                            HighRiskParticipant.DOB = CDate(tempdatarow("DATEOFBIRTH"))
                        End If
                        If tempdatarow("PHONENUMBER") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.PhoneNumber = CStr(tempdatarow("PHONENUMBER"))
                        End If
                        If tempdatarow("STATEWICID") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.StateWicID = CType(tempdatarow("STATEWICID"), String)
                        End If
                        If tempdatarow("HIGHRISKREASON") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.HighRiskReason = CType(tempdatarow("HIGHRISKREASON"), String)
                        End If
                        If tempdatarow("APPOINTMENTTIME") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.AppointmentTime = CType(tempdatarow("APPOINTMENTTIME"), String)
                        End If
                        If tempdatarow("DESCRIPTION") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.NextAppointment = CType(tempdatarow("DESCRIPTION"), String)
                        End If


                        If tempdatarow("MAILADDRESS") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.MailAddress = CType(tempdatarow("MAILADDRESS"), String)
                        End If
                        If tempdatarow("MAILCITY") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.MailCity = CType(tempdatarow("MAILCITY"), String)
                        End If
                        If tempdatarow("MailSTATE") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.MailState = CType(tempdatarow("MailSTATE"), String)
                        End If
                        If tempdatarow("ZIPCODE") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.MailZip = CType(tempdatarow("ZIPCODE"), String)
                        End If
                        If tempdatarow("AGENCYID") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.AgencyID = CType(tempdatarow("AGENCYID"), String)
                        End If
                        If tempdatarow("NAME") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.AgencyName = CType(tempdatarow("NAME"), String)
                        End If
                        If tempdatarow("CLINICID") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.ClinicID = CType(tempdatarow("CLINICID"), String)
                        End If
                        If tempdatarow("SERVICESITENAME") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.ClinicName = CType(tempdatarow("SERVICESITENAME"), String)
                        End If
                        If tempdatarow("APPOINTMENTDATE") IsNot DBNull.Value Then
                            HighRiskParticipant.AppointmentDate = CType(tempdatarow("APPOINTMENTDATE"), Date)
                        End If
                        If tempdatarow("WicStatus") IsNot DBNull.Value Then
                            ' Overrides the agency id held in WicCategory whenever WicStatus is
                            ' present.
                            HighRiskParticipant.WicCategory = CType(tempdatarow("WicStatus"), String)
                        End If
                        ' Unguarded read: a null WithAppointment throws InvalidCastException.
                        HighRiskParticipant.WithAppointment = CType(tempdatarow("WithAppointment"), String)
                        If tempdatarow("CERTENDDATE") IsNot DBNull.Value Then
                            HighRiskParticipant.CertEndDate = CType(tempdatarow("CERTENDDATE"), Date)
                        End If

                        If tempdatarow("CERTEFFECTIVEDATE") IsNot DBNull.Value Then
                            HighRiskParticipant.CertEffectiveDate = CType(tempdatarow("CERTEFFECTIVEDATE"), Date)
                        End If
                        ' Reads the same column again, so the property ends up with the same value
                        ' as the earlier assignment.
                        HighRiskParticipant.WithAppointment = CType(tempdatarow("WithAppointment"), String)
                        'Add the list item to the collection object if HighRisk Participant
                        HighRiskParticipants.Add(HighRiskParticipant)
                    Next

                    'Added to Future Appointment
                    command1 = New SqlCommand("dbo.uspGetHighRiskParticipants")
                    command1.CommandType = CommandType.StoredProcedure
                    command1.Parameters.Add("@pServiceSiteIds", SqlDbType.VarChar).Value = clinicIds
                    command1.Parameters.Add("@pAgencyId", SqlDbType.VarChar, 3).Value = agencyId
                    command1.Parameters.Add("@pSelectedMonth", SqlDbType.Int).Value = SelectedMonth
                    command1.Parameters.Add("@pSelectedYear", SqlDbType.Int).Value = SelectedYear


                    If (DBHelper.inTransaction) Then
                        command1.Transaction = DBHelper.Transaction
                    End If

                    ' Second execution of the procedure for this path, with identical parameters,
                    ' so the second result set can be read.
                    Dim dtHRP1 As DataSet = DBUtil.ExecuteDataSet(command1, DBHelper.DatabaseConnection)

                    ' Needs a second result set; if the procedure returns only one, this throws
                    ' after the first loop's items were already added.
                    Dim tempdatatable1 As DataTable = dtHRP1.Tables(1)

                    'Proccess the datarow collection retreived from the database
                    Dim tempdatarow1 As DataRow
                    ' Items from the second result set are appended behind those from the first.
                    For Each tempdatarow1 In tempdatatable1.Rows
                        'Create an instance of the HighRiskParticipantListItem class
                        HighRiskParticipant = New ParticipantHighRiskListItem()
                        'Store the values of returned from the procedure to object properties
                        If tempdatarow1("MEMBERNAME") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.ParticipantName = CType(tempdatarow1("MEMBERNAME"), String)
                        End If
                        If tempdatarow1("AGENCYID") IsNot DBNull.Value Then 'ParticipantManager
                            ' Same agency id fallback for WicCategory as in the other loops.
                            HighRiskParticipant.WicCategory = CType(tempdatarow1("AGENCYID"), String)
                        End If
                        If tempdatarow1("DATEOFBIRTH") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.DOB = CDate(tempdatarow1("DATEOFBIRTH"))
                        End If
                        If tempdatarow1("PHONENUMBER") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.PhoneNumber = CStr(tempdatarow1("PHONENUMBER"))
                        End If
                        If tempdatarow1("STATEWICID") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.StateWicID = CType(tempdatarow1("STATEWICID"), String)
                        End If
                        If tempdatarow1("HIGHRISKREASON") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.HighRiskReason = CType(tempdatarow1("HIGHRISKREASON"), String)
                        End If
                        If tempdatarow1("APPOINTMENTTIME") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.AppointmentTime = CType(tempdatarow1("APPOINTMENTTIME"), String)
                        End If
                        If tempdatarow1("DESCRIPTION") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.NextAppointment = CType(tempdatarow1("DESCRIPTION"), String)
                        End If
                        If tempdatarow1("MAILADDRESS") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.MailAddress = CType(tempdatarow1("MAILADDRESS"), String)
                        End If
                        If tempdatarow1("MAILCITY") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.MailCity = CType(tempdatarow1("MAILCITY"), String)
                        End If
                        If tempdatarow1("MailSTATE") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.MailState = CType(tempdatarow1("MailSTATE"), String)
                        End If
                        If tempdatarow1("ZIPCODE") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.MailZip = CType(tempdatarow1("ZIPCODE"), String)
                        End If
                        If tempdatarow1("AGENCYID") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.AgencyID = CType(tempdatarow1("AGENCYID"), String)
                        End If
                        If tempdatarow1("NAME") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.AgencyName = CType(tempdatarow1("NAME"), String)
                        End If
                        If tempdatarow1("CLINICID") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.ClinicID = CType(tempdatarow1("CLINICID"), String)
                        End If
                        If tempdatarow1("SERVICESITENAME") IsNot DBNull.Value Then 'ParticipantManager
                            HighRiskParticipant.ClinicName = CType(tempdatarow1("SERVICESITENAME"), String)
                        End If
                        If tempdatarow1("APPOINTMENTDATE") IsNot DBNull.Value Then
                            HighRiskParticipant.AppointmentDate = CType(tempdatarow1("APPOINTMENTDATE"), Date)
                        End If
                        If tempdatarow1("WicStatus") IsNot DBNull.Value Then
                            ' A non-null WicStatus takes precedence over the agency id.
                            HighRiskParticipant.WicCategory = CType(tempdatarow1("WicStatus"), String)
                        End If
                        ' Throws if WithAppointment is null, like every other read of this column.
                        HighRiskParticipant.WithAppointment = CType(tempdatarow1("WithAppointment"), String)
                        If tempdatarow1("CERTENDDATE") IsNot DBNull.Value Then
                            HighRiskParticipant.CertEndDate = CType(tempdatarow1("CERTENDDATE"), Date)
                        End If

                        If tempdatarow1("CERTEFFECTIVEDATE") IsNot DBNull.Value Then
                            HighRiskParticipant.CertEffectiveDate = CType(tempdatarow1("CERTEFFECTIVEDATE"), Date)
                        End If
                        ' Reassigns the same column's value, leaving WithAppointment unchanged.
                        HighRiskParticipant.WithAppointment = CType(tempdatarow1("WithAppointment"), String)
                        'Add the list item to the collection object if HighRisk Participant
                        HighRiskParticipants.Add(HighRiskParticipant)
                    Next
                End If
            End If

            ' Reached for every report kind without an exception; for kinds other than
            ' WICNewParticipants the collection is empty.
            Return HighRiskParticipants

        Catch ex As Exception
            ' DBHelper goes to DBUtil.Rollback before the exception is rethrown. The bare Throw
            ' keeps the original stack trace for the caller.
            DBUtil.Rollback(DBHelper)
            Throw
        Finally
            ' When a transaction is open the connection is left open so later commands in that
            ' transaction can still use it. Otherwise it is closed here, on both success and
            ' failure.
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            ' Disposed here because the command is created inside the Try and may never have run
            ' if an earlier step threw.
            If command IsNot Nothing Then
                command.Dispose()
            End If
            ' Still Nothing when the first execution failed, since command1 is created only after
            ' the first loop finishes.
            If command1 IsNot Nothing Then
                command1.Dispose()
            End If
        End Try

    End Function

#End Region

End Class
