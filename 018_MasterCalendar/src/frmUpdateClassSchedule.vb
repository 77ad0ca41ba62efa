''' <summary>
''' Shows a dialog that adds or edits one group education class schedule, which the caller passes in
''' through the ClassSchedule property before the form loads. On load, Initialize fills the topic
''' and language lists and copies the object's values into the controls, or sets defaults for a new
''' class. On OK, Verify collects every broken rule and throws them together. Only then does
''' LoadClassSchedule write the controls back to the object. The object is sent to the calendar
''' service only when its properties changed, and the service's reply is read back into the same
''' object so the caller sees it.
''' </summary>
Public Class frmUpdateClassSchedule

#Region "	Public Properties "

    Public Property ClassSchedule() As WIC.Calendar.ClassSchedule
        Get
            Return mClassSchedule
        End Get
        Set(ByVal Value As WIC.Calendar.ClassSchedule)
            mClassSchedule = Value
        End Set
    End Property

#End Region

#Region "	Private Constant Fields "

    ''' <summary>
    ''' The title is chosen in Initialize by whether the schedule IsNew.
    ''' </summary>
    Private Const FormTitleAdd As String = "Add Group Education Class"
    Private Const FormTitleEdit As String = "Edit Group Education Class"

#End Region

#Region "	Private Instance Fields "

    Private mClassSchedule As WIC.Calendar.ClassSchedule
    ''' <summary>
    ''' Cleared at the start of each Verify, so one OK click reports only the errors found in that
    ''' pass.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mCopyClassSchedule As WIC.Calendar.ClassSchedule

#End Region

#Region "	Private Methods "

    Private Sub LoadEducationTopics()
        Dim _ReferenceData As New WIC.LocalCache.LocalReferenceData
        Dim _Filters As New DRALENIA.BPDS.DataAccess.Filters
        Dim _ClassTypes As New WIC.Common.ClassTypes
        Try
            ' Fills _ClassTypes from the local reference-data cache through the class type
            ' mappings.
            _ReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ClassTypes, WIC.Common.Mapping.ClassTypeMapping.GetMappings(), _ClassTypes, Nothing, False)
            With cboTopic
                ' A new BindingContext gives this combo its own currency manager instead of the
                ' form's shared one.
                .BindingContext = New BindingContext
                .DataSource = _ClassTypes
                .ValueMember = "ClassTypeId"
                .DisplayMember = "Topic"
                ' Starts with no topic chosen, which Verify reports as a missing Topic.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex
        Finally
            _ReferenceData = Nothing
            _Filters = Nothing
            _ClassTypes = Nothing
        End Try
    End Sub

    Private Sub LoadLanguage()
        Dim DictionaryList As WIC.LocalCache.DictionaryListItems
        Try
            DictionaryList = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.ClassLanguage, False, False)
            With cboLanguage
                .BindingContext = New BindingContext
                .DataSource = DictionaryList
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                ' Setting Text selects the list item whose Description matches, so English is the
                ' default language.
                .Text = "English"
            End With
        Catch ex As Exception
            Throw ex
        Finally
            DictionaryList = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Needs mClassSchedule to be set before the form loads, because it calls Copy and IsNew on it.
    ''' The lists are bound first so the SelectedValue assignments below can find their items.
    ''' </summary>
    Private Sub Initialize()
        Try

            LoadLanguage()

            LoadEducationTopics()

            ' The snapshot is taken before the edit branch below pads ClassTime.
            mCopyClassSchedule = CType(mClassSchedule.Copy(), WIC.Calendar.ClassSchedule)

            If mClassSchedule.IsNew() Then
                Me.Text = FormTitleAdd

                umeClassTime.Value = String.Empty

                nudDuration.Value = Decimal.Zero

                umeSeats.Value = 0

                cboTopic.SelectedIndex = -1

                cboLanguage.Text = "English"

                ' New classes are always placed in resource column 1.
                mClassSchedule.ResourceColumn = 1
            Else
                Me.Text = FormTitleEdit

                ' A seven-character stored time gets a leading zero, giving the eight characters
                ' the masked editor shows, as a single-digit hour needs.
                If mClassSchedule.ClassTime.Length = 7 Then
                    mClassSchedule.ClassTime = "0" + mClassSchedule.ClassTime
                End If

                umeClassTime.Value = mClassSchedule.ClassTime

                nudDuration.Value = mClassSchedule.Duration

                umeSeats.Value = mClassSchedule.SeatAvailable

                cboTopic.SelectedValue = mClassSchedule.ClassTypeId

                cboLanguage.SelectedValue = mClassSchedule.Language

            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Validates the controls, not the object, since LoadClassSchedule has not yet copied them.
    ''' Each failure adds a rule keyed to a field. The Finally block throws one
    ''' FormVerificationException holding every rule, so the caller gets all errors at once or no
    ''' exception.
    ''' </summary>
    Private Sub Verify()
        Dim _ResourceManager As New WIC.Common.ResourceManager
        Dim _Xlator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            Me.mBrokenRules.Clear()

            ClearHalo()

            ' Only class-time errors set IsCritical. Duration, seat and topic errors still let the
            ' schedule checks below run.
            Dim IsCritical As Boolean = False
            Dim dt As New DateTime
            If umeClassTime.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim = String.Empty And umeClassTime.Enabled = True Then
                Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _ResourceManager.GetString(10032).Replace("{Control Label}", "Class Time"), "", umeClassTime.Tag)
                IsCritical = True
            Else
                Dim cTime As String = umeClassTime.Value
                ' Values of five characters or fewer skip both checks, and dt keeps its default
                ' value.
                If cTime.Length > 5 Then
                    ' The first five characters with the colon removed and trimmed are empty, so
                    ' the hour and minute were left blank.
                    If cTime.Substring(0, 5).Replace(":", "").Trim.Length = 0 Then
                        Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _ResourceManager.GetString(10032).Replace("{Control Label}", "Class Time"), "", "ClassTime")
                        IsCritical = True
                    Else
                        'Verify it is an actual date
                        Try
                            ' dt holds the parsed class time and is used below to compute the end
                            ' time.
                            dt = CDate(cTime)
                        Catch ex As Exception
                            Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _ResourceManager.GetString(10225), "", "ClassTime")
                            IsCritical = True
                        End Try
                    End If
                End If
            End If

            ' Val gives 0 for empty or non-numeric text as well as for a typed zero.
            If Val(nudDuration.Text) = 0 And nudDuration.Enabled = True Then
                Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _ResourceManager.GetString(10032).Replace("{Control Label}", "Duration"), "", "Duration")
            End If

            ' DBNull means the seats box is empty. A typed zero is reported by the next check with
            ' its own message.
            If umeSeats.Value Is System.DBNull.Value And umeSeats.Enabled = True Then
                Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _ResourceManager.GetString(10032).Replace("{Control Label}", "Seats"), "", "Seats")
            End If

            If Not umeSeats.Value Is System.DBNull.Value And umeSeats.Enabled = True Then
                If (umeSeats.Value = 0) Then
                    Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _ResourceManager.GetString(10214), "", "Seats")
                End If
            End If

            If cboTopic.SelectedIndex = -1 And nudDuration.Enabled = True Then
                Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _ResourceManager.GetString(10032).Replace("{Control Label}", "Topic"), "", "Topic")
            End If

            'Check to see if the time entered aligns with a clinic work week.            
            If Not IsCritical Then ''only check if no critical error was found
                ' The end is the start plus the duration, kept as a time only. For example, 10:00
                ' plus 90 minutes gives 11:30.
                Dim strTimeStart As String = WIC.Common.Utilities.ConvertTimeToString(CDate(umeClassTime.Value))
                Dim strTimeEnd As String = WIC.Common.Utilities.ConvertTimeToString(CDate(dt.AddMinutes(CDbl(nudDuration.Value)).ToShortTimeString()))

                ' Start and end dates are both ClassDate, so only that day's resource schedules
                ' are fetched.
                Dim ResourceSchedulesString As String = WIC.ServiceAgents.ServiceInstance.CalendarServices.GetResourceSchedules(Me.mClassSchedule.AgencyId, Me.mClassSchedule.ClinicId, mClassSchedule.ClassDate, mClassSchedule.ClassDate)
                Dim _ResourceSchedules As New WIC.Calendar.ResourceSchedules
                _Xlator.fromXML(ResourceSchedulesString, CType(_ResourceSchedules, DRALENIA.BPDS.BusinessObjectCollection))

                Dim _Filters As New DRALENIA.BPDS.DataAccess.Filters
                ' Only work periods of the class's appointment resource are compared.
                _Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AppointmentResourceId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, mClassSchedule.AppointmentResourceId), DRALENIA.BPDS.DataAccess.ComparerType.And)

                Dim _ResourceSchedule As WIC.Calendar.ResourceSchedule
                Dim FoundClinicWorkTime As Boolean = False
                ' The first period that fully contains the class ends the loop through ExitCheck.
                ' If none does, the class is outside clinic hours.
                For Each _ResourceSchedule In _ResourceSchedules.Search(_Filters)

                    If IsHourInRange(strTimeStart, strTimeEnd, _ResourceSchedule.StartTime, _ResourceSchedule.EndTime) Then
                        FoundClinicWorkTime = True
                        GoTo ExitCheck
                    End If
                Next

ExitCheck:
                If Not FoundClinicWorkTime Then
                    ''this time is not within the clinic work hours.
                    Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _ResourceManager.GetString(10238), "", "ClassTime")
                Else
                    ''Clinic Work Time Matches .. so determine if there was a conflicting class schedule.
                    Dim ClassSchedulesString As String = WIC.ServiceAgents.ServiceInstance.CalendarServices().GetClassSchedules(Me.mClassSchedule.AgencyId, Me.mClassSchedule.ClinicId, Me.mClassSchedule.AppointmentResourceId, mClassSchedule.ClassDate, mClassSchedule.ClassDate)
                    Dim _ClassSchedules As New WIC.Calendar.ClassSchedules
                    _Xlator = New DRALENIA.BPDS.DataAccess.Translator
                    _Xlator.fromXML(ClassSchedulesString, CType(_ClassSchedules, DRALENIA.BPDS.BusinessObjectCollection))
                    _Filters = New DRALENIA.BPDS.DataAccess.Filters
                    ' Leaves out the class being edited so it is not found to conflict with
                    ' itself.
                    _Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ClassScheduleId", DRALENIA.BPDS.DataAccess.OperatorType.NotEqual, mClassSchedule.ClassScheduleId), DRALENIA.BPDS.DataAccess.ComparerType.And)

                    Dim _ClassSchedule As WIC.Calendar.ClassSchedule
                    For Each _ClassSchedule In _ClassSchedules.Search(_Filters)
                        ' Each existing class's end is its ClassTime plus its Duration, built the
                        ' same way as the new class's end.
                        If ConflictingHours(CDate(WIC.Common.Utilities.ConvertStringToTime(strTimeStart)), CDate(WIC.Common.Utilities.ConvertStringToTime(strTimeEnd)), CDate(WIC.Common.Utilities.ConvertStringToTime(_ClassSchedule.ClassTime)), CDate(CDate(WIC.Common.Utilities.ConvertStringToTime(_ClassSchedule.ClassTime)).AddMinutes(_ClassSchedule.Duration).ToShortTimeString)) Then
                            Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _ResourceManager.GetString(10239), "", "ClassTime")
                            ' At most one conflict rule is added, however many classes overlap.
                            GoTo ClassScheduleCheck
                        End If
                    Next
                End If
ClassScheduleCheck:
                _ResourceSchedules = Nothing
                _Filters = Nothing
            End If
            ' LoadClassSchedule has not run yet, so this compares the filled seats with the
            ' value just typed. It runs even when a critical error was found.
            If Not umeSeats.Value Is System.DBNull.Value AndAlso Me.mClassSchedule.SeatFilled > CInt(umeSeats.Value) Then
                Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _ResourceManager.GetString(10239), "", "Seats")
            End If
        Catch ex As Exception
            ' Any unexpected failure, such as a service or parse error, becomes one more rule, so
            ' it reaches the caller through the same verification exception.
            Me.mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            _ResourceManager = Nothing
            _Xlator = Nothing
            If Me.mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(Me.mBrokenRules)
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Returns True when the new interval overlaps the established one. Case 1 covers a new start
    ''' inside the established interval. Case 2 covers a new end inside it. Case 3 covers a new
    ''' interval that encloses it. With 10:00–11:00 against 10:30–11:30, Case 2 holds. With
    ''' 9:00–10:00 against 10:00–11:00, no case holds, so classes may run back to back.
    ''' </summary>
    Private Function ConflictingHours(ByVal NewStartTime As DateTime, ByVal NewEndTime As DateTime, ByVal EstablishedStartTime As DateTime, ByVal EstablishedEndTime As DateTime) As Boolean
        Dim ConflictingClassTime As Boolean = False

        'Case 1
        If NewStartTime >= EstablishedStartTime And NewStartTime < EstablishedEndTime Then ConflictingClassTime = True
        'Case 2
        If NewEndTime > EstablishedStartTime And NewEndTime <= EstablishedEndTime Then ConflictingClassTime = True
        'Case 3
        If NewStartTime < EstablishedStartTime And NewEndTime > EstablishedEndTime Then ConflictingClassTime = True

        Return ConflictingClassTime
    End Function

    ''' <summary>
    ''' Runs only after Verify has passed, so the controls are known to hold usable values.
    ''' ClassTime is stored through the same ConvertTimeToString helper that Verify uses.
    ''' </summary>
    Private Sub LoadClassSchedule()

        Try

            With Me.mClassSchedule
                .ClassTime = WIC.Common.Utilities.ConvertTimeToString(umeClassTime.Value)

                .Duration = nudDuration.Value

                .SeatAvailable = umeSeats.Value

                .ClassTypeId = cboTopic.SelectedValue

                .Language = cboLanguage.SelectedValue

            End With
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Both ends are compared inclusively, and the class must fit entirely inside the period. With
    ''' hours 8:00–17:00, a 16:00–17:00 class fits, but 16:30–17:30 fails because its end is past
    ''' 17:00.
    ''' </summary>
    Private Function IsHourInRange(ByVal NewStartTime As String, ByVal NewEndTime As String, ByVal BusinessStartTime As String, ByVal BusinessEndTime As String) As Boolean

        Dim NewStartTimeDate As DateTime = CDate(WIC.Common.Utilities.ConvertStringToTime(NewStartTime))
        Dim NewEndTimeDate As DateTime = CDate(WIC.Common.Utilities.ConvertStringToTime(NewEndTime))
        Dim BusinessStartTimeDate As DateTime = CDate(WIC.Common.Utilities.ConvertStringToTime(BusinessStartTime))
        Dim BusinessEndTimeDate As DateTime = CDate(WIC.Common.Utilities.ConvertStringToTime(BusinessEndTime))

        Dim IsHourInClinicWorkingHourRange As Boolean = False
        'Case 1
        If NewStartTimeDate >= BusinessStartTimeDate And NewStartTimeDate <= BusinessEndTimeDate Then
            If NewEndTimeDate >= BusinessStartTimeDate And NewEndTimeDate <= BusinessEndTimeDate Then
                IsHourInClinicWorkingHourRange = True
            End If
        End If
        Return IsHourInClinicWorkingHourRange
    End Function

#End Region

#Region "	Private Event Handlers "

    Private Sub frmUpdateClassSchedule_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' The help file path is built from the application's base directory.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.MasterCalendar, WIC.Common.HelpIntegration.MainExecutableModeEnum.Windows)
        Dim _ResourceManager As New WIC.Common.ResourceManager
        Try
            Me.Icon = _ResourceManager.GetIcon(4047)
            ' Errors from loading the lists or the schedule are shown with the form title, and the
            ' cursor is reset in Finally.
            Me.Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            _ResourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' If Verify throws, the remaining steps are skipped and DialogResult is not set to OK.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Cursor = Cursors.WaitCursor
        Dim SerializedBusinessObject As String = String.Empty
        Dim _Xlator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            Me.Verify()

            LoadClassSchedule()

            ' Only a changed object is serialized and sent to the service.
            If mClassSchedule.PropertyValuesHaveChanged = True Then
                _Xlator.toXML(Me.mClassSchedule, SerializedBusinessObject)
                SerializedBusinessObject = WIC.ServiceAgents.ServiceInstance.CalendarServices.SaveClassSchedule(SerializedBusinessObject)
                _Xlator = New DRALENIA.BPDS.DataAccess.Translator
                ' The service's reply is read back into the caller's object through the
                ' ClassSchedule property.
                _Xlator.fromXML(SerializedBusinessObject, CType(Me.ClassSchedule, DRALENIA.BPDS.BusinessObject))
            End If

            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            _Xlator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Drops the form's references to the copy and the rule list when the form closes.
    ''' </summary>
    Private Sub frmUpdateClassSchedule_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Me.mCopyClassSchedule = Nothing
        Me.mBrokenRules = Nothing
    End Sub

#End Region

End Class
