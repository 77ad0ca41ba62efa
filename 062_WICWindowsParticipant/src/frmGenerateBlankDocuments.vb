' A modal dialog that collects a copy count and, when enabled, a document language before blank
' documents are generated. The caller reads the results through NumberOfCopies and LangaugeCode
' once the dialog closes with OK. The caller sets IsLanguageVisible, the description text and the
' help keyword and namespace before showing the form. On load the count starts at 1 and, if the
' language picker is enabled, languages are bound from the local dictionary cache and the current
' clinic's default language is preselected from cached service-site data. OK runs Verify, which
' gathers every failed rule into one exception, so the dialog only closes when all checks pass.
#Region " Imports "

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache
Imports WIC.Common
Imports WIC.Shared.Security

#End Region


#Region " frmGenerateBlankDocuments "

Public Class frmGenerateBlankDocuments
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Declarations "

    'Declare form level constants

    Private Const FormTitle As String = "Generate Blank Documents"

#End Region


#Region " Declarations "
    ''' <summary>
    ''' Defaults to True. It must be set before Load runs, because Load reads it once to hide and
    ''' disable the language controls.
    ''' </summary>
    Private mIsLanguageVisible As Boolean = True
#End Region

#Region "Constructor "

#End Region

#Region " Public Properties "


    Public Property IsLanguageVisible() As Boolean
        Get
            Return mIsLanguageVisible
        End Get
        Set(ByVal Value As Boolean)
            mIsLanguageVisible = Value
        End Set
    End Property


    Public WriteOnly Property DocumentTypeDescription() As String
        Set(ByVal Value As String)
            lblDocumentTypeDescription.Text = Value
        End Set
    End Property


    ''' <summary>
    ''' Returns the ExternalID of the selected dictionary item, since ValueMember is set to
    ''' ExternalID; with no selection it returns Nothing.
    ''' </summary>
    Public ReadOnly Property LangaugeCode() As String
        Get
            Return cboLanguage.SelectedValue
        End Get
    End Property

    Public ReadOnly Property NumberOfCopies() As Integer
        Get
            ' Val reads only leading digits, so an empty box gives 0 and "12abc" gives 12; the
            ' Double result is converted to Integer.
            Return Val(umeNumberOfCopies.Text)
        End Get
    End Property

    Public WriteOnly Property HelpProvider() As String
        Set(ByVal Value As String)
            HelpProvider1.SetHelpKeyword(Me, Value)
        End Set
    End Property

    Public WriteOnly Property HelpNameSpace() As String
        Set(ByVal Value As String)
            ' The help file name is resolved relative to the application's base directory rather
            ' than the current working directory.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + Value
        End Set
    End Property

#End Region


#Region " Private Methods "

    Private Sub LoadDoucmentLangauges()
        'Method to load the Document Language Combo box
        Dim PropReasonList As DictionaryListItems

        Try

            PropReasonList = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.DocumentLanguage, False, False)
            With cboLanguage
                ' A fresh BindingContext gives the combo its own currency manager, so its
                ' selection is not shared with other controls bound to the same list.
                .BindingContext = New BindingContext()
                .DataSource = PropReasonList
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                ' Clears the automatic first-item selection that binding causes, so no language is
                ' chosen until Load picks the default or the user does.
                .SelectedIndex = -1
            End With

        Catch Exc As Exception
            ' Passes the failure up to Load, whose handler reports it to the user.
            Throw Exc

        Finally
            PropReasonList = Nothing

        End Try

    End Sub

    ''' <summary>
    ''' Every check runs and adds to one Rules list instead of stopping at the first failure. The
    ''' Finally block then throws a single FormVerificationException holding all of them, and an
    ''' error raised during the checks becomes a rule carrying its message.
    ''' </summary>
    Private Sub Verify()
        'Method to Verify the contents of the form
        Dim ResourceManager As New WIC.Common.ResourceManager
        Dim verifyRules As New Rules()
        Try
            verifyRules.Clear()
            ClearHalo()

            ' The up-down is checked as well as the masked text, because the two are kept in step
            ' and either may show the zero.
            If nudNumberOfCopies.Value = 0 Then
                verifyRules.Add(Rule.LevelTypeEnum.Save, _
                            ResourceManager.GetString(10032D).Replace("{Control Label}", "Number Of Copies"), _
                            "", _
                            "NumberOfCopies")
            End If

            ' Language is required only while the combo is enabled; when IsLanguageVisible is
            ' False it is disabled and this check is skipped.
            If cboLanguage.Enabled And (cboLanguage.SelectedIndex = -1) Then
                verifyRules.Add(Rule.LevelTypeEnum.Save, _
                                ResourceManager.GetString(10032D).Replace("{Control Label}", "Language"), _
                                "", _
                                "Language")
            End If

            ' Empty text must be caught here, because Val would turn it into 0, which the range
            ' check below accepts.
            If umeNumberOfCopies.Text = String.Empty Then
                verifyRules.Add(Rule.LevelTypeEnum.Save, _
                            ResourceManager.GetString(10032D).Replace("{Control Label}", "Number Of Copies"), _
                            "", _
                            "NumberOfCopies")
            End If

            ' As Number Of Copies is Integer based upon input Mask
            ' this range check is actually only required depending upon
            ' the New Mask
            If Val(umeNumberOfCopies.Text) < 0 Or Val(umeNumberOfCopies.Text) > 99 Then
                ' The accepted range is 0 to 99. For example, "150" gives Val 150, which exceeds
                ' 99 and adds the range message.
                verifyRules.Add(Rule.LevelTypeEnum.Save, _
                           ResourceManager.GetString(10361D), _
                           "", _
                           "NumberOfCopies")

            End If


        Catch Exc As Exception

            verifyRules.Add(Rule.LevelTypeEnum.Save, _
                      Exc.Message, _
                      "", _
                      "")

        Finally
            ResourceManager = Nothing

            ' Thrown from Finally, so the collected rules reach the caller whether the checks
            ' finished or stopped part way.
            If verifyRules.Count > 0 Then
                Throw New FormVerificationException(verifyRules)
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Copies the up-down value into the masked edit so both controls show the same count.
    ''' </summary>
    Private Sub nudNumberOfMonths_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudNumberOfCopies.ValueChanged
        'Event Handler for when the Number Of Copies changes
        Cursor = Cursors.WaitCursor
        Try
            umeNumberOfCopies.Text = nudNumberOfCopies.Value.ToString

        Catch Exc As Exception
            HandleException(Exc, Me.Text)

        Finally
            Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' The reverse direction of the sync above, so typing in the masked edit updates the up-down.
    ''' </summary>
    Private Sub umeNumberOfMonths_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeNumberOfCopies.ValueChanged
        'Event Handler for when the Number Of Copies changes
        Cursor = Cursors.WaitCursor
        Try
            nudNumberOfCopies.Text = umeNumberOfCopies.Text

        Catch Exc As Exception
            HandleException(Exc, Me.Text)

        Finally
            Cursor = Cursors.Default

        End Try

    End Sub

#End Region

#Region " Event Handlers "

    Private Sub frmGenerateBlankDocuments_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Event handler for the Form Load Event
        Cursor = Cursors.WaitCursor
        Dim ResourceManager As New WIC.Common.ResourceManager
        ' The staff member's clinic and agency identify the service site whose default language is
        ' preselected.
        Dim clinicId As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.ClinicId
        Dim agencyId As String = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
        Dim criteriaServiceSite As New WIC.Utilities.ServiceSites()
        Dim referenceData As New WIC.LocalCache.LocalReferenceData()
        Dim siteList As New WIC.Utilities.ServiceSites()

        Try
            Me.Text = FormTitle

            ' Starts at one copy. The integer is converted to the string "1", and the masked
            ' edit's change handler also updates the up-down.
            umeNumberOfCopies.Text = 1

            If Not mIsLanguageVisible Then
                lblLanguage.Visible = False
                cboLanguage.Visible = False
                ' Disabling as well as hiding matters, because Load and Verify test Enabled, not
                ' Visible.
                cboLanguage.Enabled = False
            End If

            If cboLanguage.Enabled Then
                LoadDoucmentLangauges()

                'Get the DefaultLanguageCode.
                referenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings(), siteList, Nothing, False)

                Dim siteFilters As New Filters
                ' Both filters are joined with And, so only a site matching both the agency and
                ' the clinic ID is returned.
                siteFilters.Add(New Filter("AgencyId", OperatorType.Equal, agencyId), ComparerType.[And])

                siteFilters.Add(New Filter("ServiceSiteId", OperatorType.Equal, clinicId), ComparerType.[And])

                'Fetch the Service site by clinicId.
                criteriaServiceSite = CType(siteList.Search(siteFilters), WIC.Utilities.ServiceSites)
                referenceData = Nothing
                siteFilters = Nothing
                ' If no site matches, the combo stays unselected, and Verify will then require the
                ' user to choose a language.
                If criteriaServiceSite.Count > 0 Then
                    'filter the Language combo box using the value returned by the LocalReferenceData function.
                    cboLanguage.SelectedValue = criteriaServiceSite(0).DefaultLanguageCode
                End If


            End If

        Catch Exc As Exception
            HandleException(Exc, Me.Text)

        Finally
            ResourceManager = Nothing
            criteriaServiceSite = Nothing
            referenceData = Nothing
            siteList = Nothing
            Cursor = Cursors.Default

        End Try


    End Sub
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'Event handler for the OK button

        Cursor = Cursors.WaitCursor
        Try
            ' Verify throws when any rule fails, which skips the DialogResult assignment. The
            ' dialog stays open and HandleException shows the messages.
            Verify()
            ' Setting DialogResult on a modal form closes it and returns OK to the caller.
            Me.DialogResult = DialogResult.OK


        Catch Exc As Exception
            HandleException(Exc, Me.Text)

        Finally
            Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'Event handler for the Cancel button
        Cursor = Cursors.WaitCursor
        Try
            Me.DialogResult = DialogResult.Cancel

        Catch Exc As Exception
            HandleException(Exc, Me.Text)

        Finally
            Cursor = Cursors.Default

        End Try

    End Sub

#End Region

End Class
#End Region
