' Turns the state of the report input control's combo boxes, list boxes, date choosers and radio
' buttons into the strings, dates and enum values that a report run reads, such as comma- or
' carriage-return-joined ID lists and six-character year-month text. Protected Overridable flags
' switch numbered rows of tlpLayout on and off, or set per-control require flags through
' Me(control), and several of them also check a default radio button, so a derived control
' configures its form by setting these flags. ProcessControl is fetched from the system service
' once and cached in mProcessControl, and ShowMonthYear uses it to set MaximumDate. Assigning a
' different ReportInvoker calls OnReportInvokerChanged, and every assignment of ReportType calls
' OnReportTypeChanged.
#Region " Imports "

Imports System.ComponentModel
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.Reporting
Imports WIC.Security
Imports WIC.ServiceAgents
Imports WIC.Utilities
Imports WIC.Windows.Common.ControlsExtender

Imports Infragistics.Win, Infragistics.Win.UltraWinGrid

#End Region

Partial Public Class CtlReportInputBase
    Inherits BaseUserControl

#Region " Set/Get "

    ''' <summary>
    ''' Rows of tlpLayout numbered 0 to 19 are each owned by one Show-style flag in this class; this
    ''' one owns row 17. The getter reads the row's visibility instead of a stored field, so it
    ''' stays in step with any other code that changes the same row.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible), Bindable(False), DefaultValue(False)> _
    Protected Overridable Property ShowGenericRadioButtons() As Boolean
        Get
            Return tlpLayout.RowVisible(17)
        End Get

        Set(ByVal value As Boolean)
            tlpLayout.RowVisible(17) = value
        End Set
    End Property

    ''' <summary>
    ''' Read by AgencyIDs only when cboAgency has no selection, where it decides whether the current
    ''' agency ID is used as a fallback.
    ''' </summary>
    <Bindable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
       Private Property UseCurrentAgency() As Boolean
        Get
            Return mUseCurrentAgency
        End Get
        Set(ByVal value As Boolean)
            mUseCurrentAgency = value
        End Set
    End Property

    ''' ------------------------------------------------------------------------
    ''' <summary>
    ''' Gets the edited year entered as the year to use.
    ''' </summary>
    ''' ------------------------------------------------------------------------
    <Bindable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Year() As String
        Get
            Dim monthText As String = CInt(cboMonth.SelectedValue).ToString("00")
            ' The "0000" format zero-pads the numeric up-down value to four digits, so 2010 stays
            ' "2010" and 987 would become "0987"; the year is returned as text, not as a number.
            Dim yearText As String = nudYear.Value.ToString("0000")
            Return yearText
        End Get
    End Property

    ''' ------------------------------------------------------------------------
    ''' <summary>
    ''' Gets the selected month ID of the ucMonth control.
    ''' </summary>
    ''' ------------------------------------------------------------------------
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(False)> _
    Public ReadOnly Property Month() As String
        Get
            ' CInt then the "00" format pads single-digit months, so month 3 gives "03" and month
            ' 11 gives "11"; a Nothing value converts to 0 and gives "00". The fixed width keeps
            ' YearMonth at six characters.
            Dim monthText As String = CInt(cboMonth.SelectedValue).ToString("00")
            Return monthText
        End Get
    End Property

    ''' ------------------------------------------------------------------------
    ''' <summary>
    ''' Generates a YearMonth which is a 6 character integer constructed by converting
    ''' the current year and month to integer and concatenating the two as year then month (such as -201011-).
    ''' </summary>
    ''' ------------------------------------------------------------------------
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(False)> _
    Public ReadOnly Property YearMonth() As String
        Get
            ' Year text comes first and month text second, so year 2010 with month 11 gives
            ' "201011", and March 2011 gives "201103" because Month is padded to two digits.
            Dim monthText As String = Month
            Dim yearText As String = Year
            Return yearText & monthText
        End Get
    End Property

    ''' <summary>
    ''' Returns the grantee combo's SelectedValue converted to a String, or an empty string when
    ''' SelectedIndex is -1 because nothing is selected.
    ''' </summary>
    <Bindable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GranteeIDs() As String
        Get
            Dim granteeString As String = String.Empty

            If cboGrantee.SelectedIndex >= 0 Then
                granteeString = CType(cboGrantee.SelectedValue, String)
            End If

            Return granteeString

        End Get
    End Property

    ''' ------------------------------------------------------------------------
    ''' <summary>
    ''' Gets a string of selected food center IDs separated by comma.
    ''' </summary>
    ''' ------------------------------------------------------------------------
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(False)> _
    Public ReadOnly Property FoodCenterIDs() As String
        Get
            ' A comma goes in only before the second and later IDs, so selecting centers whose
            ' LocationId values are 12 and 40 gives "12,40" with no trailing comma; with no
            ' selection the result is an empty string.
            Dim centerIDs As String = String.Empty

            For i As Integer = 0 To lstFoodCenter.Items.Count - 1
                If lstFoodCenter.GetSelected(i) Then
                    ' DirectCast needs every selected item to be a Location and throws
                    ' InvalidCastException for any other type; items that are Nothing are skipped
                    ' and add no separator.
                    Dim foodCenter As Location = DirectCast(lstFoodCenter.Items(i), Location)
                    If (foodCenter IsNot Nothing) Then
                        If (centerIDs.Length > 0) Then
                            centerIDs &= ","
                        End If
                        centerIDs &= foodCenter.LocationId
                    End If
                End If
            Next

            Return centerIDs
        End Get
    End Property

    ''' ------------------------------------------------------------------------
    ''' <summary>
    ''' Gets the selected agency IDs in the agency drop-down list as comman-delimited with agency IDs followed
    ''' by equal sign (=) followed by a clinic ID.
    ''' </summary>
    ''' ------------------------------------------------------------------------
    <Bindable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property AgencyIDs() As String
        Get
            ' A selection in cboAgency always wins; its SelectedValue is returned as it stands,
            ' with no further formatting.
            Dim selectedAgencyIDs As String = String.Empty

            If cboAgency.SelectedIndex >= 0 Then
                selectedAgencyIDs = CType(cboAgency.SelectedValue, String)
            Else
                ' Fallback for an empty agency combo: with UseCurrentAgency set, CurrentAgencyID
                ' is used when the Report By group is hidden or when Food Center, Clinic or Agency
                ' is checked. With Grantee, State or All checked, or with UseCurrentAgency
                ' cleared, the result stays an empty string.
                If UseCurrentAgency AndAlso (grpReportBy.Visible = False OrElse rdoReportByFoodCenter.Checked _
                        OrElse rdoReportByClinic.Checked OrElse rdoReportByAgency.Checked) Then
                    selectedAgencyIDs = Me.CurrentAgencyID
                End If
            End If

            Return selectedAgencyIDs

        End Get
    End Property

    ''' ------------------------------------------------------------------------
    ''' <summary>
    ''' Gets the selected clinic(s) in a carriage-return delimited string of 8-byte service site keys.
    ''' </summary>
    ''' ------------------------------------------------------------------------
    <Bindable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ServiceSiteIDs() As String
        Get
            ' Entries are gathered in a fixed order: clinic list box selections first, then the
            ' single cboClinic selection, then the selected food centers. Each entry is separated
            ' by vbCr, a carriage return with no line feed. For example, two listed clinics plus a
            ' food center of agency 5 and clinic 7 give keyA, vbCr, keyB, vbCr, "5,7".
            Dim clinicIDs As String = String.Empty

            For i As Integer = 0 To lstClinic.Items.Count - 1
                If lstClinic.GetSelected(i) Then
                    ' DirectCast needs every selected clinic list item to be a ServiceSite; a
                    ' Nothing item is skipped without adding a separator.
                    Dim clinic As ServiceSite = DirectCast(lstClinic.Items(i), ServiceSite)
                    If clinic IsNot Nothing Then
                        If clinicIDs.Length > 0 Then
                            clinicIDs &= vbCr
                        End If
                        clinicIDs &= clinic.ServiceSiteKey
                    End If
                End If
            Next

            If cboClinic.HasNoValue() = False Then
                ' The item is read by SelectedIndex, so this step depends on HasNoValue returning
                ' False only when SelectedIndex points at a real item; a non-ServiceSite item
                ' would make DirectCast throw.
                Dim clinic As ServiceSite = DirectCast(cboClinic.Items(cboClinic.SelectedIndex), ServiceSite)
                If clinic IsNot Nothing Then
                    If clinicIDs.Length > 0 Then
                        clinicIDs &= vbCr
                    End If
                    clinicIDs &= clinic.ServiceSiteKey
                End If
            End If

            If lstFoodCenter.HasNoValue() = False Then
                ' Food centers add an "AgencyId,ClinicId" pair instead of a service site key, so
                ' one returned string can mix both forms. Unlike FoodCenterIDs, items that are not
                ' a Location are skipped by the TypeOf test instead of throwing.
                For Each selectedItem As Object In lstFoodCenter.SelectedItems()
                    If TypeOf selectedItem Is WIC.Security.Location Then

                        Dim foodCenter As Location = DirectCast(selectedItem, Location)
                        If clinicIDs.Length > 0 Then
                            clinicIDs &= vbCr
                        End If

                        clinicIDs &= foodCenter.AgencyId & "," & foodCenter.ClinicId

                    End If
                Next
            End If


            Return clinicIDs

        End Get
    End Property

    ''' ------------------------------------------------------------------------
    ''' <summary>
    ''' Gets the input starting date from either the date range first-of-month drop-down list
    ''' or the start date chooser.  If the drop-down list is not shown, the date range is
    ''' converted to the first day of the month.
    ''' </summary>
    ''' ------------------------------------------------------------------------
    <Bindable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ApplicationFromDate() As Date
        Get
            ' Assigning Nothing to a Date gives its default value, 1/1/0001 12:00 AM, and callers
            ' receive that value when neither source has a value. The month combo takes precedence
            ' over the date chooser when both hold a value, and CDate needs the combo's values to
            ' convert to Date.
            Dim fromDate As Date = Nothing

            If cboFromMonth.HasNoValue = False Then
                fromDate = CDate(cboFromMonth.SelectedValue)
            Else
                If uccFromDate.HasNoValue = False Then
                    fromDate = CType(uccFromDate.Value, Date)
                End If
            End If

            Return fromDate

        End Get
    End Property

    ''' ------------------------------------------------------------------------
    ''' <summary>
    ''' Gets the input end date using logic similar to that of the StartDate function.
    ''' </summary>
    ''' ------------------------------------------------------------------------
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(False)> _
    Public ReadOnly Property ApplicationToDate() As Date
        Get
            ' Same precedence as ApplicationFromDate: cboToMonth first, then uccToDate, otherwise
            ' the default Date value of 1/1/0001.
            Dim toDate As Date = Nothing

            If cboToMonth.HasNoValue = False Then
                toDate = CDate(cboToMonth.SelectedValue)
            Else
                If uccToDate.HasNoValue = False Then
                    toDate = CType(uccToDate.Value, Date)
                End If
            End If

            Return toDate

        End Get
    End Property

    ''' ------------------------------------------------------------------------
    ''' <summary>
    ''' Gets the "Report By" value based on the selected radio button.
    ''' </summary>
    ''' ------------------------------------------------------------------------
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(False)> _
    Public ReadOnly Property ReportBy() As StateOfficeReportEnum
        Get

            ' Buttons are tested in a fixed order and the first checked one wins. Both the All
            ' button and the case where no button is checked map to StateOfficeReportEnum.Default,
            ' so callers cannot tell those two apart.
            If rdoReportByClinic.Checked = True Then
                Return StateOfficeReportEnum.Clinic
            ElseIf rdoReportByAgency.Checked = True Then
                Return StateOfficeReportEnum.Agency
            ElseIf rdoReportByGrantee.Checked = True Then
                Return StateOfficeReportEnum.Grantee
            ElseIf rdoReportByAll.Checked = True Then
                Return StateOfficeReportEnum.[Default]
            ElseIf rdoReportByState.Checked = True Then
                Return StateOfficeReportEnum.State
            ElseIf rdoReportByFoodCenter.Checked = True Then
                Return StateOfficeReportEnum.WicFoodCenter
            Else : Return StateOfficeReportEnum.[Default]
            End If
        End Get
    End Property

    ''' ------------------------------------------------------------------------
    ''' <summary>
    ''' Gets the report type summary or detail from the checked radio button.
    ''' </summary>
    ''' ------------------------------------------------------------------------
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(False)> _
    Public ReadOnly Property ReportTypeDetailOrSummary() As String
        Get

            ' The SummaryDetail pair is tested before the ReportType pair, and the checked
            ' button's Text caption is returned, so callers compare against caption text and a
            ' caption change changes the value. The result is an empty string when none of the
            ' four is checked.
            If rdoSummaryDetailIsSummary.Checked Then Return rdoSummaryDetailIsSummary.Text
            If rdoSummaryDetailIsDetail.Checked Then Return rdoSummaryDetailIsDetail.Text

            If rdoReportTypeDetail.Checked Then Return rdoReportTypeDetail.Text
            If rdoReportTypeSummary.Checked Then Return rdoReportTypeSummary.Text

            Return String.Empty

        End Get
    End Property

    ''' ------------------------------------------------------------------------
    ''' <summary>
    ''' <para>Gets the selected WIC category code in a comma-delimited list of statuses if applicable.</para>
    ''' </summary>
    ''' ------------------------------------------------------------------------
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(False)> _
    Public ReadOnly Property WicCategoryIDs() As String
        Get
            ' Category codes from the list box come first in list order, joined by commas; after
            ' that, fixed letter codes from the radio buttons are appended.
            Dim wicCategories As String = String.Empty

            For i As Integer = 0 To lstWicCategory.Items.Count - 1
                If lstWicCategory.GetSelected(i) Then
                    ' DirectCast needs each selected list item to be a WicStatus; Nothing items
                    ' are skipped.
                    Dim cat As WicStatus = DirectCast(lstWicCategory.Items(i), WicStatus)
                    If Not cat Is Nothing Then
                        If wicCategories.Length > 0 Then
                            wicCategories &= ","
                        End If
                        wicCategories &= cat.WicStatusCode
                    End If
                End If
            Next

            ' The BN button adds both "B" and "N" through this block and the next one. Contains
            ' tests the joined string as a substring, so a letter counts as already present if it
            ' appears anywhere in an earlier code, and then it is not appended again.
            If rdoParticipationSelectionB.Checked OrElse rdoParticipantionSelectionBN.Checked Then
                If wicCategories.Contains("B") = False Then
                    If wicCategories.Length > 0 Then
                        wicCategories &= ","
                    End If
                    wicCategories &= "B"
                End If
            End If

            If rdoParticipationSelectionN.Checked OrElse rdoParticipantionSelectionBN.Checked Then
                If wicCategories.Contains("N") = False Then
                    If wicCategories.Length > 0 Then
                        wicCategories &= ","
                    End If
                    wicCategories &= "N"
                End If
            End If

            ' The Women button expands into "B", "N" and "P" across the next three blocks, so
            ' Women alone with an empty list gives "B,N,P", and Breastfeeding alone gives "B".
            ' Letters added by the participation buttons above are not repeated.
            If rdoWicCategoryWomen.Checked OrElse rdoWicCategoryBreastfeeding.Checked Then
                If wicCategories.Contains("B") = False Then
                    If wicCategories.Length > 0 Then
                        wicCategories &= ","
                    End If
                    wicCategories &= "B"
                End If
            End If

            If rdoWicCategoryWomen.Checked OrElse rdoWicCategoryNonBreastfeeding.Checked Then
                If wicCategories.Contains("N") = False Then
                    If wicCategories.Length > 0 Then
                        wicCategories &= ","
                    End If
                    wicCategories &= "N"
                End If
            End If

            If rdoWicCategoryWomen.Checked OrElse rdoWicCategoryPregnant.Checked Then
                If wicCategories.Contains("P") = False Then
                    If wicCategories.Length > 0 Then
                        wicCategories &= ","
                    End If
                    wicCategories &= "P"
                End If
            End If

            ' Example: with "C" selected in the list and Infants checked, the result is "C,I";
            ' with Children checked instead, the existing "C" stops a second one being added and
            ' the result stays "C".
            If rdoWicCategoryInfants.Checked Then
                If wicCategories.Contains("I") = False Then
                    If wicCategories.Length > 0 Then
                        wicCategories &= ","
                    End If
                    wicCategories &= "I"
                End If
            End If

            If rdoWicCategoryChildren.Checked Then
                If wicCategories.Contains("C") = False Then
                    If wicCategories.Length > 0 Then
                        wicCategories &= ","
                    End If
                    wicCategories &= "C"
                End If
            End If

            Return wicCategories

        End Get
    End Property

    ''' ------------------------------------------------------------------------
    ''' <summary>
    ''' Gets the value for including/excluding midcertifications based on the selected radio button.
    ''' </summary>
    ''' ------------------------------------------------------------------------
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(False)> _
    Public ReadOnly Property MidCertificationFilterMode() As Enums.MidCertificationFilterMode
        Get
            ' The first checked button wins; when none is checked the result falls back to All,
            ' the same value as the All button.
            If rdoIncludeAllMidcertifications.Checked Then
                Return Enums.MidCertificationFilterMode.All
            ElseIf rdoIncludeCompletedMidCertifications.Checked Then
                Return Enums.MidCertificationFilterMode.Completed
            ElseIf rdoIncludeDueMidCertifications.Checked Then
                Return Enums.MidCertificationFilterMode.Due
            ElseIf rdoIncludeMissedMidCertifications.Checked Then
                Return Enums.MidCertificationFilterMode.Missed
            Else
                Return Enums.MidCertificationFilterMode.All
            End If
        End Get
    End Property

    ''' ------------------------------------------------------------------------
    ''' <summary>
    ''' Based on the radio button control, return the CrystalReportPrint domain object constant for 
    ''' viewing the report on screen, sending to the primary printer or export it to PDF file.
    ''' For Excel-based report, the CrystalReportPrint domain object constant will be one of values
    ''' </summary>
    ''' ------------------------------------------------------------------------
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(False)> _
    Public ReadOnly Property OutputDestination() As OutputDestination
        Get
            ' The With-Excel group is tested before the Without-Excel group. Both groups map
            ' screen, printer and PDF to the same constants, only the With-Excel group can return
            ' CrystalReportQtExcel, and the result falls back to screen when no button is checked.
            If rdoReportDesinationWithExcelToScreen.Checked Then
                Return OutputDestination.CrystalReportQtScreen
            ElseIf rdoReportDesinationWithExcelToPrinter.Checked Then
                Return OutputDestination.CrystalReportQtPrinter
            ElseIf rdoReportDesinationWithExcelToPDF.Checked Then
                Return OutputDestination.CrystalReportQtPdf
            ElseIf rdoReportDesinationWithExcelToExcel.Checked Then
                Return OutputDestination.CrystalReportQtExcel
            ElseIf rdoReportDesinationWithouExcelToScreen.Checked Then
                Return OutputDestination.CrystalReportQtScreen
            ElseIf rdoReportDesinationWithouExcelToPrinter.Checked Then
                Return OutputDestination.CrystalReportQtPrinter
            ElseIf rdoReportDesinationWithouExcelToPDF.Checked Then
                Return OutputDestination.CrystalReportQtPdf
            Else
                Return OutputDestination.CrystalReportQtScreen
            End If

        End Get
    End Property

    ''' ------------------------------------------------------------------------
    ''' <summary>
    ''' Gets an instance of the ProcessControl object containing the current month end date and the current
    ''' agency ID.
    ''' </summary>
    ''' ------------------------------------------------------------------------
    <Bindable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Private ReadOnly Property ProcessControl() As ProcessControl
        Get      ' get process control info
            ' Loaded on first access: the service returns XML that ObjectTranslator.fromXML turns
            ' into a ProcessControl, which is cached so later reads make no further service call.
            ' If the call throws, or the translation yields Nothing, nothing is cached and the
            ' next read tries again.
            If mProcessControl Is Nothing Then
                Dim xml As String = ServiceInstance.SystemServices().GetProcessControlInfo()
                mProcessControl = DirectCast(ObjectTranslator.fromXML(xml, GetType(ProcessControl)), ProcessControl)
            End If

            Return mProcessControl
        End Get
    End Property
    ''' <summary>
    ''' The "To" variants are tested before the plain Enrolled and Participating buttons. Unlike the
    ''' other radio-backed properties, no checked button gives NotDefined rather than a usable
    ''' default.
    ''' </summary>
    Public ReadOnly Property SelectionCriteria() As ParticipationSelectionCriteriaEnum
        Get
            If rdoSelectionCriteriaEnrolledTo.Checked Then
                Return ParticipationSelectionCriteriaEnum.EnrolledTo
            ElseIf rdoSelectionCriteriaParticipatingTo.Checked Then
                Return ParticipationSelectionCriteriaEnum.ParticipatingTo
            ElseIf rdoSelectionCriteriaEnrolled.Checked Then
                Return ParticipationSelectionCriteriaEnum.Enrolled
            ElseIf rdoSelectionCriteriaParticipating.Checked Then
                Return ParticipationSelectionCriteriaEnum.Participating
            Else
                Return ParticipationSelectionCriteriaEnum.NotDefined
            End If
        End Get
    End Property

    ''' ------------------------------------------------------------------------
    ''' <summary>
    ''' Gets ReportInvoker object which is assigned with the appropriate report description.
    ''' </summary>
    ''' ------------------------------------------------------------------------
    <Bindable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property ReportInvoker() As ReportInvokerBase
        Get    ' get ucrReportInvoker
            Return mReportInvoker
        End Get
        Set(ByVal value As ReportInvokerBase)      ' set ucrReportInvoker

            ' Is compares references, so assigning the instance already held, or Nothing when the
            ' field is already Nothing, does not call OnReportInvokerChanged.
            If Not mReportInvoker Is value Then
                mReportInvoker = value
                OnReportInvokerChanged()
            End If

        End Set
    End Property

    ''' ------------------------------------------------------------------------
    ''' <summary>
    ''' Gets the report type as specified by the enumeration CrystalReportTypeEnum
    ''' </summary>
    ''' ------------------------------------------------------------------------
    <Bindable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property ReportType() As CrystalReportTypeEnum
        Get
            Return mReportType
        End Get
        Set(ByVal value As CrystalReportTypeEnum)
            ' The setter does not compare the old value, so OnReportTypeChanged runs on every
            ' assignment, including one that repeats the current type.
            mReportType = value
            OnReportTypeChanged()
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to require the selection of report year and month from the 
    ''' ucMonth user control.
    ''' </summary>
    ''' ---------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
       Protected Overridable Property RequireMonthYear() As Boolean
        Get
            ' Me(control) is this class's default indexed property keyed by a control and holding
            ' a Boolean per control. The getter is True only when both cboMonth and nudYear are
            ' flagged, and the setter writes the same value to both.
            If Not Me(cboMonth) OrElse Not Me(nudYear) Then
                Return False
            Else
                Return True
            End If

        End Get

        Set(ByVal value As Boolean)
            Me(cboMonth) = value
            Me(nudYear) = value
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to require the selection of a grantee.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
      Protected Overridable Property RequireGrantee() As Boolean
        Get
            ' Reads and writes the single Me(cboGrantee) flag directly.
            Return Me(cboGrantee)
        End Get

        Set(ByVal value As Boolean)
            Me(cboGrantee) = value
        End Set
    End Property


    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to require the selection of zero to many food centers from the 
    ''' list box.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property RequireFoodCenter() As Boolean
        Get
            ' Reads and writes the single Me(lstFoodCenter) flag directly.
            Return Me(lstFoodCenter)
        End Get

        Set(ByVal Value As Boolean)
            Me(lstFoodCenter) = Value
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to require the selection of a agency.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
         Protected Overridable Property RequireAgency() As Boolean
        Get
            ' Reads and writes the single Me(cboAgency) flag directly.
            Return Me(cboAgency)
        End Get

            Set(ByVal Value As Boolean)
                Me(cboAgency) = Value
            End Set
    End Property


    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to require the selection of a single clinic or a set of clinics 
    ''' from the clinic drop-down list or list box.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property RequireClinic() As Boolean
        Get    ' get mRequireClinic
            ' Unlike RequireMonthYear, the getter is True when either the clinic combo or the
            ' clinic list box is flagged; the setter writes the same value to both.
            If Not Me(cboClinic) AndAlso Not Me(lstClinic) Then
                Return False
            Else
                Return True
            End If
        End Get

        Set(ByVal value As Boolean)      ' set mRequireClinic
            Me(cboClinic) = value
            Me(lstClinic) = value
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to require the input of a date range or of a single month.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property RequireApplicationDateRange() As Boolean
        Get
            ' The getter is True when both date choosers are flagged, or when both month combos
            ' are flagged, and False otherwise. The empty first branch only skips the month-combo
            ' test. The setter writes one value to all four controls.
            If Me(uccFromDate) AndAlso Me(uccToDate) Then
            ElseIf Not Me(cboFromMonth) OrElse Not Me(cboToMonth) Then
                Return False
            End If

            Return True
        End Get

        Set(ByVal Value As Boolean)
            Me(uccFromDate) = Value
            Me(uccToDate) = Value
            Me(cboFromMonth) = Value
            Me(cboToMonth) = Value
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to require the selection of a single WIC category or a set of WIC categories
    ''' from the WIC category list box.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property RequireWicCategory() As Boolean
        Get
            Return Me(lstWicCategory)
        End Get

        Set(ByVal Value As Boolean)
            Me(lstWicCategory) = Value
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to show the selection of the report year and month from 
    ''' the ucMonth user control.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property ShowMonthYear() As Boolean
        Get
            ' Owns row 2. Showing the row also sets MaximumDate to the current month end date, and
            ' reading ProcessControl here makes the service call on first use. Hiding the row
            ' leaves MaximumDate unchanged.
            Return tlpLayout.RowVisible(2)
        End Get
        Set(ByVal Value As Boolean)
            tlpLayout.RowVisible(2) = Value
            If Value AndAlso Me.ProcessControl IsNot Nothing Then
                Me.MaximumDate = Me.ProcessControl.CurrentMonthEndDate
            End If
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to show the "Participate Selection1" controls.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible), DefaultValue(False), Bindable(False)> _
    Protected Overridable Property ShowPartipationSelection1() As Boolean
        Get
            ' Owns row 15 of tlpLayout and stores no other state.
            Return tlpLayout.RowVisible(15)
        End Get
        Set(ByVal Value As Boolean)
            tlpLayout.RowVisible(15) = Value
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to show the "Participate Selection2" controls.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible), DefaultValue(False), Bindable(False)> _
    Protected Overridable Property ShowSelectionCriteria() As Boolean
        Get
            ' Owns row 16 of tlpLayout and stores no other state.
            Return tlpLayout.RowVisible(16)
        End Get
        Set(ByVal Value As Boolean)
            tlpLayout.RowVisible(16) = Value
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to show the "Report By" radio buttons.  When this flag is true,
    ''' the Clinic radio-button will be checked by default and the All radio button 
    ''' will be hidden.  The intent for this design is to clearly indicte to the user 
    ''' that reporting purpose is down to the clinic level.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property ShowReportBy() As Boolean
        Get
            ' Owns row 5, which it shares with ShowReportByFoodCenter, so whichever of the two is
            ' set last decides that row's visibility. Setting False also unchecks Clinic, which
            ' changes ReportBy. Grantee is shown only when GetIncludeGranteesEnabled also allows
            ' it, and All is hidden in both cases.
            Return tlpLayout.RowVisible(5)
        End Get
        Set(ByVal Value As Boolean)
            tlpLayout.RowVisible(5) = Value
            rdoReportByClinic.Checked = Value
            rdoReportByGrantee.Visible = (Value AndAlso Me.GetIncludeGranteesEnabled())
            rdoReportByAll.Visible = False
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to show the "Report By" radio buttons.  When this flag is true,
    ''' the Food Center radio-button will be checked by default.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property ShowReportByFoodCenter() As Boolean
        Get
            ' The getter needs both row 5 and the Food Center button to be visible. The setter
            ' hides Clinic, State and All whatever the value is, and ShowReportBy does not show
            ' Clinic again, so setting ShowReportBy afterwards checks a hidden Clinic button.
            If Not tlpLayout.RowVisible(5) OrElse Not rdoReportByFoodCenter.Visible Then
                Return False
            End If

            Return True
        End Get
        Set(ByVal Value As Boolean)
            tlpLayout.RowVisible(5) = Value
            rdoReportByFoodCenter.Checked = Value
            rdoReportByFoodCenter.Visible = Value
            rdoReportByClinic.Visible = False ' when showing Food Center label, the Clinic label will be hidden.
            rdoReportByFoodCenter.Visible = Value
            rdoReportByGrantee.Visible = (Value AndAlso Me.GetIncludeGranteesEnabled())
            rdoReportByState.Visible = False
            rdoReportByAll.Visible = False
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to show the "Report Type" radio buttons.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property ShowSummaryDetail() As Boolean
        Get
            ' Owns row 3 of tlpLayout and stores no other state.
            Return tlpLayout.RowVisible(3)
        End Get

        Set(ByVal Value As Boolean)
            tlpLayout.RowVisible(3) = Value
        End Set
    End Property

    <DefaultValue(False), Bindable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property ShowDetailSummary() As Boolean
        Get
            ' Owns row 4. Showing the row checks the Detail button so ReportTypeDetailOrSummary
            ' has a value; hiding it leaves the buttons' checked states as they were.
            Return tlpLayout.RowVisible(4)
        End Get
        Set(ByVal value As Boolean)
            tlpLayout.RowVisible(4) = value
            If (value) Then
                rdoReportTypeDetail.Checked = value
            End If
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to show the Grantee drop-down list.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <DefaultValue(False), Bindable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property ShowGranteeDropDown() As Boolean
        Get
            ' Owns row 6 of tlpLayout and stores no other state.
            Return tlpLayout.RowVisible(6)
        End Get
        Set(ByVal Value As Boolean)
            tlpLayout.RowVisible(6) = Value
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to show the Agency drop-down list.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property ShowAgencyDropDown() As Boolean
        Get
            ' Owns row 7 of tlpLayout, the row that ShowAgencyLabel also drives.
            Return tlpLayout.RowVisible(7)
        End Get
        Set(ByVal Value As Boolean)
            tlpLayout.RowVisible(7) = Value
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to show the Agency label instead of the Agency drop-down list.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property ShowAgencyLabel() As Boolean
        Get
            ' Label mode overlays cboAgency with a child control that shows the selected agency's
            ' name. The getter recognizes that mode only as exactly one child that is a Label,
            ' while the Agency row is visible.
            Return cboAgency.Controls.Count = 1 AndAlso _
                   TypeOf (cboAgency.Controls.Item(0)) Is Label AndAlso ShowAgencyDropDown
        End Get
        Set(ByVal Value As Boolean)

            ' Showing or hiding the label also shows or hides row 7, because ShowAgencyDropDown
            ' owns that row.
            ShowAgencyDropDown = Value

            If Value = True Then
                ' The overlay is added only when cboAgency has no child controls, so setting True
                ' twice does not stack labels. Its text is taken once from the agency selected at
                ' this moment and stays blank when none is selected; later selection changes are
                ' not copied to it here.
                If cboAgency.Controls.Count = 0 Then
                    Dim vlc As New ValueLabelControl
                    vlc.BackColor = MyBase.BackColor
                    vlc.Height = cboAgency.Height
                    vlc.Width = cboAgency.Width
                    If cboAgency.SelectedIndex >= 0 Then
                        ' DirectCast needs the combo's items to be WIC.Utilities.Agency objects
                        ' and throws for any other type.
                        Dim userSelectedAgency As WIC.Utilities.Agency = DirectCast(cboAgency.Items.Item(cboAgency.SelectedIndex), WIC.Utilities.Agency)
                        vlc.Text = userSelectedAgency.Name
                    End If
                    cboAgency.Controls.Add(vlc)
                    cboAgency.TabStop = False
                End If
            Else
                ' Clear removes every child control of cboAgency, not only the overlay, and
                ' restoring TabStop lets the user tab into the combo again.
                cboAgency.Controls.Clear()
                cboAgency.TabStop = True
            End If

        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to show the Clinic drop-down list.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property ShowClinicDropDown() As Boolean
        Get
            ' Owns row 8 of tlpLayout and stores no other state.
            Return tlpLayout.RowVisible(8)
        End Get

        Set(ByVal Value As Boolean)
            tlpLayout.RowVisible(8) = Value
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to show the Clinic list box for 0 to many selection.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property ShowClinicListBox() As Boolean
        Get
            ' Owns row 9 of tlpLayout and stores no other state.
            Return tlpLayout.RowVisible(9)
        End Get

        Set(ByVal Value As Boolean)
            tlpLayout.RowVisible(9) = Value
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to show the Food Center list box for 0 to many selection.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property ShowFoodCenterListBox() As Boolean
        Get
            ' Owns row 10 of tlpLayout and stores no other state.
            Return tlpLayout.RowVisible(10)
        End Get

        Set(ByVal Value As Boolean)
            tlpLayout.RowVisible(10) = Value
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to show the MidCertification radio buttons.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <DefaultValue(False), Bindable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property ShowIncludeMidCertification() As Boolean
        Get
            ' Owns row 14. Showing checks Due as the default filter. Hiding unchecks Due only, so
            ' if no other mid-certification button is checked, MidCertificationFilterMode falls
            ' back to All.
            Return tlpLayout.RowVisible(14)
        End Get
        Set(ByVal Value As Boolean)
            tlpLayout.RowVisible(14) = Value
            rdoIncludeDueMidCertifications.Checked = Value
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to show the month range controls for selection month range.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property ShowMonthRange() As Boolean
        Get
            ' Owns row 0 of tlpLayout and stores no other state.
            Return tlpLayout.RowVisible(0)
        End Get
        Set(ByVal Value As Boolean)
            tlpLayout.RowVisible(0) = Value
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to show the date range tooltip and date selector controls.
    ''' Note: This is the first location of Date Range control
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property ShowDateRange() As Boolean
        Get
            ' One date range control moves between column 0 of row 1 and of row 13. Setting True
            ' here pulls whatever sits at row 13 into row 1, sets its tab index to 1 and makes it
            ' visible, but leaves row 13's visibility alone. Setting False only hides row 1 and
            ' does not move the control back.
            Return tlpLayout.RowVisible(1)
        End Get
        Set(ByVal Value As Boolean)
            tlpLayout.RowVisible(1) = Value
            Dim dateRangeControl As Control = tlpLayout.GetControlFromPosition(0, 13)

            If Value = True AndAlso dateRangeControl IsNot Nothing Then

                ' The control is removed and then added at the new cell so that the panel places
                ' it at row 1 instead of its old position.
                tlpLayout.Controls.Remove(dateRangeControl)
                dateRangeControl.TabIndex = 1
                dateRangeControl.Visible = True
                tlpLayout.Controls.Add(dateRangeControl, 0, 1)

            End If

        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to show the 2nd date range tooltip and date selector controls.
    ''' Note: This is the 2nd location of Date Range control
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property ShowDateRange2() As Boolean
        Get
            Return tlpLayout.RowVisible(13)
        End Get
        Set(ByVal Value As Boolean)
            ' Mirror of ShowDateRange: setting True moves the control from row 1 to row 13 with
            ' tab index 13. If ShowDateRange and ShowDateRange2 are both set True, the control
            ' ends up in the row of whichever was set last, and the other visible row is left
            ' without it.
            tlpLayout.RowVisible(13) = Value
            Dim dateRangeControl As Control = tlpLayout.GetControlFromPosition(0, 1)

            If Value = True AndAlso dateRangeControl IsNot Nothing Then

                tlpLayout.Controls.Remove(dateRangeControl)
                dateRangeControl.TabIndex = 13
                dateRangeControl.Visible = True
                tlpLayout.Controls.Add(dateRangeControl, 0, 13)


            End If

        End Set
    End Property


    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to show the WIC Category multi-select list box.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property ShowWicCategoryListBox() As Boolean
        Get
            ' Owns row 11 of tlpLayout and stores no other state.
            Return tlpLayout.RowVisible(11)
        End Get

        Set(ByVal Value As Boolean)
            tlpLayout.RowVisible(11) = Value
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to use radio buttons to select a WIC category.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property WicCategoryRadioButtons() As Boolean
        Get
            ' Owns row 12 of tlpLayout and stores no other state.
            Return tlpLayout.RowVisible(12)
        End Get
        Set(ByVal Value As Boolean)
            tlpLayout.RowVisible(12) = Value
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to show the report destination control with no Excel conversion
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <DefaultValue(False), Bindable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property ShowReportDestinationWithoutExcel() As Boolean
        Get
            ' Owns row 18. Showing checks the screen button as the default. Hiding unchecks all
            ' three buttons, so OutputDestination can no longer pick this group and uses the
            ' With-Excel group or falls back to screen.
            Return tlpLayout.RowVisible(18)
        End Get
        Set(ByVal Value As Boolean)
            tlpLayout.RowVisible(18) = Value

            If Value = True Then
                rdoReportDesinationWithouExcelToScreen.Checked = True
            Else
                rdoReportDesinationWithouExcelToScreen.Checked = False
                rdoReportDesinationWithouExcelToPrinter.Checked = False
                rdoReportDesinationWithouExcelToPDF.Checked = False
            End If
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to show the report destination control with Excel conversion
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property ShowReportDestinationWithExcel() As Boolean
        Get
            ' Owns row 19, with the same pattern as the Without-Excel group; hiding also unchecks
            ' the Excel button, so CrystalReportQtExcel cannot be returned from this group.
            Return tlpLayout.RowVisible(19)
        End Get
        Set(ByVal Value As Boolean)
            tlpLayout.RowVisible(19) = Value

            If Value = True Then
                rdoReportDesinationWithExcelToScreen.Checked = True
            Else
                rdoReportDesinationWithExcelToScreen.Checked = False
                rdoReportDesinationWithExcelToPrinter.Checked = False
                rdoReportDesinationWithExcelToPDF.Checked = False
                rdoReportDesinationWithExcelToExcel.Checked = False
            End If

        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Specifies whether to show the Save as Excel check box
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    <Bindable(False), DefaultValue(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Protected Overridable Property ShowSaveAsExcel() As Boolean
        Get
            ' The getter is True only when the Excel button's caption equals SaveAsExcel and the
            ' button is visible, so a caption set elsewhere makes it report False.
            If rdoReportDesinationWithExcelToExcel.Text = SaveAsExcel AndAlso rdoReportDesinationWithExcelToExcel.Visible Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' Showing gives the Excel button the SaveAsExcel caption and the SaveAsExcelWidth
            ' width. Hiding only sets Visible to False and leaves the caption, width and checked
            ' state in place, so a checked hidden button can still make OutputDestination return
            ' CrystalReportQtExcel.
            If Value Then
                rdoReportDesinationWithExcelToExcel.Text = SaveAsExcel
                rdoReportDesinationWithExcelToExcel.Width = SaveAsExcelWidth
                rdoReportDesinationWithExcelToExcel.Visible = True
            Else
                rdoReportDesinationWithExcelToExcel.Visible = False
            End If
        End Set
    End Property

#End Region
End Class
