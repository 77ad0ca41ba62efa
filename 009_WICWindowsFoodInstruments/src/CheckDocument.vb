' Turns the list of Check objects in Checks into printed checks, with several checks per page at
' fixed vertical steps. The constructor picks one Layout element by state profile and pricing
' setting and fills the position fields once. Each print path then places a check by adding its
' slot number times the check height to those positions. PrintChecks returns a PJL/PCL job string
' and pads a partial last page with void checks. PrintChecks_MT fills one report data row per page
' and sends each row to the printer, while the PrintDocument overrides draw the same positions
' through page events. Checks and the print options must be set before any print path runs, and
' all three paths use mCheckCount as their loop counter.
Imports System.Drawing.Printing
Imports System.Xml
Imports System.IO
Imports WIC.LocalCache.BusinessRules
Imports WIC.Common.Utilities
Imports WIC.Windows.Reporting


''' <summary>
''' Prints benefit checks either as PCL text for a MICR printer (PrintChecks), through the Synevel
''' report (PrintChecks_MT), or as a Windows print preview (OnPrintPage). All three read positions
''' from one XML layout loaded in the constructor.
''' </summary>
Public Class CheckDocument
	Inherits PrintDocument

	''' <summary>
	''' Set from IsIncludeCheckDigit() at the end of the constructor. When True, both the PCL and
	''' the report path append a computed digit to the AuxOnUs MICR field.
	''' </summary>
	Private mIncludeCheckDigit As Boolean
	''' <summary>
	''' The constructor sets this to True. When it is False, neither PrintCheck nor PrintCheck_MT
	''' writes any MICR field.
	''' </summary>
	Private mPrintMicr As Boolean
	''' <summary>
	''' Written verbatim, between quote characters, into the LRWLOCK declaration that opens every
	''' PCL job built by PrintChecks.
	''' </summary>
	Private mPrinterPassword As String
	''' <summary>
	''' Must hold numeric text: PrintChecks converts it to Double and sends the overlay command only
	''' when the result is above zero.
	''' </summary>
	Private mOverlayId As String
	''' <summary>
	''' Vertical distance between check slots on a page, in layout units. Slot n on a page is
	''' shifted down by n times this value.
	''' </summary>
	Private mCheckHeight As Integer
	Private mChecksPerPage As Integer
	''' <summary>
	''' Every mPos field comes from the xPos/yPos attributes of a layout element. The PCL path uses
	''' them directly as cursor positions after setting 600 units per inch, and the preview
	''' multiplies them by 0.12 to get points.
	''' </summary>
	Private mPosStateWicId As Point
	Private mPosParticipantName As Point
	Private mPosParticipantLastName As Point
	Private mPosParticipantFirstName As Point
	Private mPosAgencyServiceSite As Point
	Private mPosAgencyPhone As Point
	Private mPosFirstDateToUse As Point
	Private mPosMaxPrice As Point
	Private mPosLastDateToUse As Point
	Private mPosCheckNumber As Point
	Private mPosCheckItemFirstQty As Point
	Private mPosCheckItemFirstDescription As Point
	''' <summary>
	''' Only the Y value is used: it is the vertical step between consecutive order lines on one
	''' check.
	''' </summary>
	Private mPosCheckItemOffset As Point
	''' <summary>
	''' The three End points mark where each MICR field must end. PrintCheck subtracts the field's
	''' printed width from X, so the text is right-aligned to that point.
	''' </summary>
	Private mPosEndAuxOnUs As Point
	Private mPosEndTransit As Point
	Private mPosEndOnUs As Point
	''' <summary>
	''' Both OnUs2 points are read from the same OnUsEnd2 element, and the text point is then moved
	''' 75 units up. A value of (0,0) means the field is not printed, which is how the Minnesota
	''' layout switches both off.
	''' </summary>
	Private mPosEndOnUs2 As Point
	Private mPosEndOnUs2Text As Point
	Private mPosNotToExceedValue As Point
	''' <summary>
	''' Set only when the layout is named Minnesota. For every other layout these are reset to
	''' (0,0), so both print paths skip agency and clinic.
	''' </summary>
	Private mPosAgency As Point
	Private mPosClinic As Point
	''' <summary>
	''' Label text read from the OnUsEnd2Text element. It is printed at mPosEndOnUs2Text on checks
	''' without statewide pricing.
	''' </summary>
	Private mOnusText As String
	Private mIssuanceType As String			' used to save issuance type as string, python will pass Integer as a string then VB will convert it to enum

	Private mVoidedCheck As Check
	Private mChecks As ArrayList
	Private mPrintPreviewFont As System.Drawing.Font

	''' <summary>
	''' Also the For control variable in PrintChecks, PrintChecks_MT and OnPrintPage, so it is
	''' overwritten by each of them and holds mChecks.Count after a loop that ran to the end.
	''' </summary>
	Private mCheckCount As Integer			' Check counter used for printing multiple Checks
	Private mPaperSource As PaperSourceType
	''' <summary>
	''' Inserted as-is into the PCL paper-source command whenever it is not empty; nothing here
	''' checks its content.
	''' </summary>
	Private mPaperSourceName As String
	Private mStateCode As String

	'The length of the printed string should be no longer that the length of printed name
	'the printed name prints 30 chars of the name in 10 chars per inch font
	'so 30 apces with 72 as a size of inch gives us 75 inches for 30 characters
	Const CharWidthAt600Dpi As Integer = 75
	''' <summary>
	''' Resolved from the application base directory one folder up, so the report file has to sit in
	''' a Reports folder next to the application folder.
	''' </summary>
	Private Shared ReadOnly SynevelChecksReportPath As String = String.Concat(AppDomain.CurrentDomain.BaseDirectory, "..\Reports\SynevelCheckPrinting.rpt")

	Public Enum PaperSourceType
		Tray1 = 1
		Tray2 = 4
	End Enum

	''' <summary>
	''' Plain data for one check. Every text field is printed exactly as given, so dates, ids and
	''' prices must already be formatted when the check is added to Checks.
	''' </summary>
	Public Class Check
		Public StateWicId As String
		Public ParticipantName As String
		Public ParticipantLastName As String
		Public ParticipantFirstName As String
		Public AgencyServiceSite As String
		Public AgencyPhone As String
		Public FDTU As String
		Public MaxPrice As String
		Public LDTU As String
		Public CheckNumber As String
		Public ItemsOnCheck As ArrayList
		Public AuxOnUs As String
		Public Transit As String
		Public OnUs As String
		Public IsVoided As Boolean

		Public NotToExceedValue As Decimal
		Public Clinic As String
		Public Agency As String

		'/ <summary>
		'/ Formats the NotToExceedValue
		'/ </summary>
		Public ReadOnly Property NotToExceedValueFormatted() As String
			Get
				' Zero prints as six asterisks. Any other value uses the "##.00" pattern, which
				' always shows two decimals but drops a leading zero: 12.5 gives "12.50" and 0.5
				' gives ".50".
				If NotToExceedValue = 0 Then Return "******"
				Return Format(NotToExceedValue, "##.00")
			End Get
		End Property
    End Class

	''' <summary>
	''' One order line of a check. The quantity is kept as text, and the PCL path pads it in place
	''' for the MN profile.
	''' </summary>
	Public Class CheckItem
		Public Quanity As String
		Public Description As String
        Public BaseFoodCategoryID As String
    End Class

	Public Property PrinterPassword() As String
		Get
			Return mPrinterPassword
		End Get
		Set(ByVal Value As String)
			mPrinterPassword = Value
		End Set
	End Property

	Public Property OverlayId() As String
		Get
			Return mOverlayId
		End Get
		Set(ByVal Value As String)
			mOverlayId = Value
		End Set
	End Property

	Public Property IncludeCheckDigit() As Boolean
		Get
			Return mIncludeCheckDigit
		End Get
		Set(ByVal Value As Boolean)
			mIncludeCheckDigit = Value
		End Set
	End Property

	Public Property PrintMicr() As Boolean
		Get
			Return mPrintMicr
		End Get
		Set(ByVal Value As Boolean)
			mPrintMicr = Value
		End Set
	End Property

	Public Property Checks() As ArrayList
		Get
			Return mChecks
		End Get
		Set(ByVal Value As ArrayList)
			mChecks = Value
		End Set
	End Property

	Public WriteOnly Property PaperSource() As PaperSourceType
		Set(ByVal Value As PaperSourceType)
			mPaperSource = Value
		End Set
	End Property

	Public Property PaperSourceName() As String
		Get
			Return mPaperSourceName
		End Get
		Set(ByVal Value As String)
			mPaperSourceName = Value
		End Set
	End Property

	Public Property StateCode() As String
		Get
			Return mStateCode
		End Get
		Set(ByVal Value As String)
			mStateCode = Value
		End Set
	End Property

    ''' <summary>
    ''' The getter narrows the Integer field to Short, so a layout value above Short.MaxValue throws
    ''' OverflowException when read.
    ''' </summary>
    Public Property ChecksPerPage() As Short
        Get
            Return mChecksPerPage
        End Get
        Set(ByVal Value As Short)
            mChecksPerPage = Value
        End Set
    End Property

    Public Property OnusText() As String
        Get
            Return mOnusText
        End Get
        Set(ByVal value As String)
            mOnusText = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as a string so it can be compared with the enum in PrintCheckItem. Assigning the enum
    ''' stores its text form, and reading converts that text back to the enum.
    ''' </summary>
    Public Property IssuanceType() As CheckProcess.IssuanceTypeEnum
        Get
            Return CType(mIssuanceType, CheckProcess.IssuanceTypeEnum)
        End Get
        Set(ByVal Value As CheckProcess.IssuanceTypeEnum)
            mIssuanceType = CType(Value, String)
        End Set
    End Property


    ''' <summary>
    ''' Reads the layout once per instance. When CheckDocumentCustom.xml exists in the base
    ''' directory nothing is read, so every position stays (0,0), mCheckHeight and mChecksPerPage
    ''' stay 0, and no void template is built.
    ''' </summary>
    Public Sub New()

        Dim xmlDoc As New System.Xml.XmlDocument
        Dim xnodChecks As System.Xml.XmlNodeList
        Dim xnodCheckLayout As System.Xml.XmlNode = Nothing
        Dim blnDefaultSetup As Boolean = True
        Dim VOIDEDCHECKS_XMLID As Integer = 0
        Dim VELVIREXCHECKS_XMLID As Integer = 1
        Dim MINNESOTACHECKS_XMLID As Integer = 2

        ' A missing element or attribute, or a value that is not an integer, throws. The catch
        ' only shows the message, so construction continues with the fields set before the
        ' failure, and the check-digit and MICR flags below are still set.
        Try
            If File.Exists(AppDomain.CurrentDomain.BaseDirectory & "CheckDocumentCustom.xml") Then
                blnDefaultSetup = False
            End If
            If blnDefaultSetup Then
				xmlDoc.Load(AppDomain.CurrentDomain.BaseDirectory & "CheckDocument.xml")

				' Layouts are picked by their position among the Layout elements in document
				' order, not by name. Index 0 serves every state except Velvirex with state-wide
				' pricing and Minnesota, so reordering the file reassigns states. Too few elements
				' give Nothing here, and the reads below then fail into the message box.
				xnodChecks = xmlDoc.GetElementsByTagName("Layout")
                ' The MO profile with statewide pricing takes the second Layout and MN takes the
                ' third. Every other case, including MO without statewide pricing, takes the
                ' first.
                Select Case GetStateProfileCd()
                    Case "MO"
                        If IsUseStateWidePricing() Then
                            xnodCheckLayout = xnodChecks.Item(VELVIREXCHECKS_XMLID)
                        Else
                            xnodCheckLayout = xnodChecks.Item(VOIDEDCHECKS_XMLID)
                        End If
                    Case "MN"
                        xnodCheckLayout = xnodChecks.Item(MINNESOTACHECKS_XMLID)
                    Case Else
                        xnodCheckLayout = xnodChecks.Item(VOIDEDCHECKS_XMLID)
                End Select
            End If

            ' The fields are reset before reading. An optional element that is absent from a
            ' statewide-pricing layout therefore stays at (0,0).
            mPosStateWicId = New Point()
            mPosParticipantName = New Point()
            mPosParticipantLastName = New Point()
            mPosParticipantFirstName = New Point()
            mPosAgencyServiceSite = New Point()
            mPosAgencyPhone = New Point()
            mPosFirstDateToUse = New Point()
            mPosMaxPrice = New Point()
            mPosLastDateToUse = New Point()
            mPosCheckNumber = New Point()
            mPosCheckItemFirstQty = New Point()
            mPosCheckItemFirstDescription = New Point()
            mPosCheckItemOffset = New Point()
            mPosEndAuxOnUs = New Point()
            mPosEndTransit = New Point()
            mPosEndOnUs = New Point()
            mPosEndOnUs2 = New Point()
            mPosEndOnUs2Text = New Point()
            mPosNotToExceedValue = New Point()
            mPosAgency = New Point()
            mPosClinic = New Point()

            If blnDefaultSetup Then
                ' Required in every layout. If the element is missing, SelectSingleNode returns
                ' Nothing, the InnerText call throws, and control goes to the catch.
                mCheckHeight = Integer.Parse(xnodCheckLayout.SelectSingleNode("CheckHeight").InnerText)
                mChecksPerPage = Integer.Parse(xnodCheckLayout.SelectSingleNode("ChecksPerPage").InnerText)

                ' 5/29/2015: No longer print OnUs2 text or OnUs2 number but print Participant name 
                '            where it used to print on Velvirex & Synevel check
                If IsUseStateWidePricing() Then
                    ' With statewide pricing, each of these five elements is optional and is read
                    ' only if present; a missing one leaves its point at (0,0).
                    If xnodCheckLayout.SelectSingleNode("ParticipantLastName") IsNot Nothing Then
                        SetPointValue(mPosParticipantLastName, CType(xnodCheckLayout.SelectSingleNode("ParticipantLastName"), XmlElement))
                    End If
                    If xnodCheckLayout.SelectSingleNode("ParticipantFirstName") IsNot Nothing Then
                        SetPointValue(mPosParticipantFirstName, CType(xnodCheckLayout.SelectSingleNode("ParticipantFirstName"), XmlElement))
                    End If
                    If xnodCheckLayout.SelectSingleNode("AgencyServiceSite") IsNot Nothing Then
                        SetPointValue(mPosAgencyServiceSite, CType(xnodCheckLayout.SelectSingleNode("AgencyServiceSite"), XmlElement))
                    End If
                    If xnodCheckLayout.SelectSingleNode("AgencyPhone") IsNot Nothing Then
                        SetPointValue(mPosAgencyPhone, CType(xnodCheckLayout.SelectSingleNode("AgencyPhone"), XmlElement))
                    End If
                    If xnodCheckLayout.SelectSingleNode("MaxPrice") IsNot Nothing Then
                        SetPointValue(mPosMaxPrice, CType(xnodCheckLayout.SelectSingleNode("MaxPrice"), XmlElement))
                    End If
                Else
                'If there is the state where it prints OnusX2 like Velvirex & Synevel, set up the XML file to be like the Minnesota's.
                ' Set the MICR onus text
                mOnusText = xnodCheckLayout.SelectSingleNode("OnUsEnd2Text").InnerText
                    ' Without statewide pricing, OnUsEnd2Text, ParticipantName and OnUsEnd2 must
                    ' all exist. The same OnUsEnd2 coordinates feed both the OnUs number point and
                    ' its label point.
                    SetPointValue(mPosParticipantName, CType(xnodCheckLayout.SelectSingleNode("ParticipantName"), XmlElement))
                    SetPointValue(mPosEndOnUs2Text, CType(xnodCheckLayout.SelectSingleNode("OnUsEnd2"), XmlElement))
                    SetPointValue(mPosEndOnUs2, CType(xnodCheckLayout.SelectSingleNode("OnUsEnd2"), XmlElement))
                    ' Moves the label above the OnUs number by one character width: an OnUsEnd2
                    ' yPos of 3000 puts the number at 3000 and the label at 2925.
                    mPosEndOnUs2Text.Y -= CharWidthAt600Dpi
                End If

                ' These eleven elements are required in every layout. A missing one stops the
                ' reading at that point and goes to the message box.
                SetPointValue(mPosStateWicId, CType(xnodCheckLayout.SelectSingleNode("StateWicId"), XmlElement))
                SetPointValue(mPosFirstDateToUse, CType(xnodCheckLayout.SelectSingleNode("FirstDateToUse"), XmlElement))
                SetPointValue(mPosLastDateToUse, CType(xnodCheckLayout.SelectSingleNode("LastDateToUse"), XmlElement))
                SetPointValue(mPosCheckNumber, CType(xnodCheckLayout.SelectSingleNode("CheckNumber"), XmlElement))
                SetPointValue(mPosCheckItemFirstQty, CType(xnodCheckLayout.SelectSingleNode("CheckItemFirstQty"), XmlElement))
                SetPointValue(mPosCheckItemFirstDescription, CType(xnodCheckLayout.SelectSingleNode("CheckItemFirstDescription"), XmlElement))
                SetPointValue(mPosCheckItemOffset, CType(xnodCheckLayout.SelectSingleNode("CheckItemOffset"), XmlElement))
                SetPointValue(mPosEndAuxOnUs, CType(xnodCheckLayout.SelectSingleNode("AuxOnUsEnd"), XmlElement))
                SetPointValue(mPosEndTransit, CType(xnodCheckLayout.SelectSingleNode("TransitEnd"), XmlElement))
                SetPointValue(mPosEndOnUs, CType(xnodCheckLayout.SelectSingleNode("OnUsEnd"), XmlElement))
                SetPointValue(mPosNotToExceedValue, CType(xnodCheckLayout.SelectSingleNode("NotToExceedValue"), XmlElement))
				' Each Layout element needs a name attribute; without one, Attributes("name") is
				' Nothing and the Value call throws.
				If xnodCheckLayout.Attributes("name").Value = "Minnesota" Then
                    SetPointValue(mPosAgency, CType(xnodCheckLayout.SelectSingleNode("Agency"), XmlElement))
                    SetPointValue(mPosClinic, CType(xnodCheckLayout.SelectSingleNode("Clinic"), XmlElement))
                    'In Minnesota state we should not display second clinic columns
                    mPosEndOnUs2Text = Nothing
                    mPosEndOnUs2 = Nothing
                Else
                    'Not Minnesota state, just fill in empty values
                    mPosAgency = Nothing
                    mPosClinic = Nothing
                End If

                mVoidedCheck = New Check
                mVoidedCheck.ItemsOnCheck = New ArrayList

                With mVoidedCheck
                    If IsUseStateWidePricing() Then
                        .MaxPrice = "999999"
                        .ParticipantLastName = "VOID VOID VOID"
                        .ParticipantFirstName = "VOID VOID VOID"
                        .AgencyServiceSite = "VOID"
                        .AgencyPhone = "VOID"
                    Else
                        .ParticipantName = "VOID VOID VOID VOID"
                    End If
                    .StateWicId = "99999999"
                    .FDTU = "99/99/9999"
                    .LDTU = "99/99/9999"
                    .CheckNumber = "VOID"
                End With

                Dim voidCheckItem As New CheckItem
                voidCheckItem.Quanity = "999"

                ' Revised the check description to "VOID - NOT NEGOTIABLE" instead of Void 10 time
				voidCheckItem.Description = "VOID - NOT NEGOTIABLE"
                mVoidedCheck.ItemsOnCheck.Add(voidCheckItem)
                mVoidedCheck.AuxOnUs = ""
                mVoidedCheck.Transit = ""
                mVoidedCheck.OnUs = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        xmlDoc = Nothing
        xnodChecks = Nothing
        xnodCheckLayout = Nothing

        ' Set appropriate values at class instantiation.
        IncludeCheckDigit = IsIncludeCheckDigit()
        ' Assume that we want to print MICR for all states.
        PrintMicr = True
    End Sub

    ' /// <summary>
    ' /// Set the point's position.
    ' /// </summary>
    Private Sub SetPointValue(ByRef pt As Point, ByVal element As XmlElement)
        ' Parses the xPos and yPos attributes as Integers. A missing attribute or element throws
        ' NullReferenceException, and text that is not an integer throws FormatException. The
        ' point is passed ByRef so the caller's field itself is updated.
        pt.X = Integer.Parse(element.Attributes.GetNamedItem("xPos").Value)
        pt.Y = Integer.Parse(element.Attributes.GetNamedItem("yPos").Value)
    End Sub

	''' <summary>
	''' Builds the entire printer job as one string and sends nothing itself. The job is a PJL
	''' header with the password lock, PCL page setup, each check at its slot, void filler for a
	''' partial last page, and a closing sequence that deletes the password and ends the job.
	''' </summary>
	Public Overridable Function PrintChecks() As String
		' contains printer control codes to print group of Checks
		Dim sbPrintBuffer As New Text.StringBuilder()

		' Select the printer language and set printer password
		sbPrintBuffer.Append(Chr(27) & "%-12345X@PJL LDECLARE LRESOURCE:" & _
			Chr(34) & "flash:" & Chr(34) & " LRWLOCK=" & Chr(34) & _
			mPrinterPassword & Chr(34) & Chr(10))
		' The MICR job marker and the language switch must follow the password declaration, before
		' any PCL commands are sent.
		sbPrintBuffer.Append("@PJL MICRJOB" & Chr(10))
		sbPrintBuffer.Append("@PJL ENTER LANGUAGE = PCL" & Chr(10))

		' reset all printer setting
		sbPrintBuffer.Append(Chr(27) & "&l2a6d1e64F")

		' Select appropriate paper source
		If Not mPaperSourceName = String.Empty Then
			' Skipped when the name is empty, which leaves the printer's current paper source in
			' place.
			sbPrintBuffer.Append(Chr(27) & "&l" & _
				mPaperSourceName.ToString & "H")
		End If

		' Set resolution to 600 dpi
		sbPrintBuffer.Append(Chr(27) & "&u600D")

		' Initialize variables
		Dim CheckOnPage As Integer
		Dim CheckNum As Integer
		Dim CurrentCheck As Check

		CheckOnPage = 0

        ' Walks every check in order. CheckOnPage is the slot on the current page, from 0 to
        ' mChecksPerPage - 1, and decides each check's vertical offset.
        For mCheckCount = 0 To mChecks.Count - 1
			' if this is the first Check on a page, and
			' OverlayId is specified, then set the logo on page
			If CheckOnPage = 0 Then
				' Sent once per page, before its first check, so the overlay lies under every
				' check on the page. A value that cannot be converted to Double throws here.
				If CType(OverlayId, Double) > 0 Then
					sbPrintBuffer.Append(Chr(27) & "&f" & OverlayId & "y3X")
				End If
			End If

			' get current Check object
			CurrentCheck = CType(mChecks.Item(mCheckCount), Check)

			' print Check
			If CurrentCheck.IsVoided Then
				PrintVoidCheck(CheckOnPage, sbPrintBuffer)
			Else
				' A voided check gets the fixed VOID content. Any other check is printed from its
				' own fields.
				PrintCheck(CheckOnPage, CType(mChecks.Item(mCheckCount), Check), sbPrintBuffer)
			End If

			' Set the position for the next Check to print
			If (CheckOnPage = (mChecksPerPage - 1)) Then
				' Chr(12) is a form feed that ejects the full page, and the slot counter starts
				' again at 0 for the next page.
				sbPrintBuffer.Append(Chr(12))
				CheckOnPage = 0
			Else
				CheckOnPage += 1
			End If
		Next

		' Fills the rest of a partial last page with void checks. With 5 checks and 3 per page,
		' checks 3 and 4 take slots 0 and 1, CheckOnPage ends at 2, and slot 2 gets a void check.
		If ((CheckOnPage <> 0) And (CheckOnPage <= (mChecksPerPage - 1))) Then
			For CheckNum = CheckOnPage To (mChecksPerPage - 1)
				PrintVoidCheck(CheckNum, sbPrintBuffer)
			Next
		End If


		'Turn off any override to go back to normal
		sbPrintBuffer.Append(Chr(27) & "%-12345X@PJL LDELETEPASSWORD LRESOURCE:" & Chr(34) & "flash:" & Chr(34) & Chr(10))
		'This Restores to the MICR language
		sbPrintBuffer.Append(Chr(27) & "%-12345X")

		Return sbPrintBuffer.ToString()
	 End Function

	''' <summary>
	''' Maps the tray names "0" to "5" to fixed integers. Any other name reaches the end without a
	''' Return and so gives Integer's default of 0.
	''' </summary>
	Private Function MapTray(ByVal trayName As String) As Integer
		Select Case UCase(trayName)
			Case "0"
				Return 7
			Case "1"
				Return 8
			Case "2"
				Return 1
			Case "3"
				Return 4
			Case "4"
				Return 2
			Case "5"
				Return 3
		End Select
	End Function


	''' <summary>
	''' Writes one check at slot CheckNum as PCL. It sets the font pitch before each group of fields
	''' and returns to 10 pitch afterwards, so the state left for the next field or check is
	''' predictable.
	''' </summary>
	Private Sub PrintCheck(ByVal CheckNum As Integer, ByVal Check As Check, ByVal sb As Text.StringBuilder)
		Dim ItemOnCheck As Integer
		Dim CheckItem As CheckItem
		Dim ptPosition As New Point
		Dim CheckVertOffset As Single
		' Slot offset: with a check height of 2400, slot 2 starts 4800 units below the layout
		' positions.
		CheckVertOffset = CheckNum * mCheckHeight


		Dim TotalNameLength As Integer

		If IsUseStateWidePricing() Then
			' With statewide pricing, the first and last name are measured together, and both
			' halves are printed at the same pitch.
			TotalNameLength = Check.ParticipantFirstName.Length() + Check.ParticipantLastName.Length()
			If (TotalNameLength > GetNameCharsMaxNumber()) Then
				' Higher pitch means narrower characters. Above GetNameCharsMaxNumber(), a total
				' under 35 uses 12, from 35 to 39 uses 14, and 40 or more uses 16. A 30-character
				' limit with a 32-character name therefore prints at 12.
				If (TotalNameLength < 35) Then
					sb.Append(Chr(27) & "(s4099t0b12H")
				ElseIf ((TotalNameLength >= 35) And (TotalNameLength < 40)) Then
					sb.Append(Chr(27) & "(s4099t0b14H")
				Else
					sb.Append(Chr(27) & "(s4099t0b16H")
				End If

				ptPosition.Y = mPosParticipantLastName.Y + CheckVertOffset
				ptPosition.X = mPosParticipantLastName.X
				AppendString(ptPosition, Check.ParticipantLastName, sb)

				ptPosition.Y = mPosParticipantFirstName.Y + CheckVertOffset
				ptPosition.X = mPosParticipantFirstName.X
				AppendString(ptPosition, Check.ParticipantFirstName, sb)

				' Returns to 10 pitch so the service site is not printed in the narrower name
				' font.
				sb.Append(Chr(27) & "(s4099t0b10H")
			Else
				sb.Append(Chr(27) & "(s4099t0b10H")

				ptPosition.Y = mPosParticipantLastName.Y + CheckVertOffset
				ptPosition.X = mPosParticipantLastName.X
				AppendString(ptPosition, Check.ParticipantLastName, sb)

				ptPosition.Y = mPosParticipantFirstName.Y + CheckVertOffset
				ptPosition.X = mPosParticipantFirstName.X
				AppendString(ptPosition, Check.ParticipantFirstName, sb)
			End If

			ptPosition.Y = mPosAgencyServiceSite.Y + CheckVertOffset
			ptPosition.X = mPosAgencyServiceSite.X
			AppendString(ptPosition, Check.AgencyServiceSite, sb)

			' Only the agency phone uses 12 pitch. The max price that follows is back at 10.
			sb.Append(Chr(27) & "(s4099t0b12H")

			ptPosition.Y = mPosAgencyPhone.Y + CheckVertOffset
			ptPosition.X = mPosAgencyPhone.X
			AppendString(ptPosition, Check.AgencyPhone, sb)

			sb.Append(Chr(27) & "(s4099t0b10H")

			ptPosition.Y = mPosMaxPrice.Y + CheckVertOffset
			ptPosition.X = mPosMaxPrice.X

			AppendString(ptPosition, Check.MaxPrice, sb, False)
		Else
			sb.Append(Chr(27) & "(s4099t0b10H")

			' A (0,0) position means the layout does not print this field, as set for the
			' Minnesota layout.
			If mPosEndOnUs2Text <> Nothing Then
				ptPosition.Y = mPosEndOnUs2Text.Y + CheckVertOffset
				ptPosition.X = mPosEndOnUs2Text.X
				AppendString(ptPosition, mOnusText, sb)
			End If
			If mPosEndOnUs2 <> Nothing Then
				ptPosition.Y = mPosEndOnUs2.Y + CheckVertOffset
				ptPosition.X = mPosEndOnUs2.X
				' The OnUs number is printed here as plain text at 10 pitch, separate from the
				' MICR OnUs field printed further down.
				AppendString(ptPosition, Check.OnUs, sb)
			End If

			' The same length-to-pitch rule as for statewide names, applied to the single
			' full-name field.
			TotalNameLength = Check.ParticipantName.Length()
			If (TotalNameLength > GetNameCharsMaxNumber()) Then
				If (TotalNameLength < 35) Then
					sb.Append(Chr(27) & "(s4099t0b12H")
				ElseIf ((TotalNameLength >= 35) And (TotalNameLength < 40)) Then
					sb.Append(Chr(27) & "(s4099t0b14H")
				Else
					sb.Append(Chr(27) & "(s4099t0b16H")
				End If

				ptPosition.Y = mPosParticipantName.Y + CheckVertOffset
				ptPosition.X = mPosParticipantName.X
				AppendString(ptPosition, Check.ParticipantName, sb)

				sb.Append(Chr(27) & "(s4099t0b10H")
			Else
				sb.Append(Chr(27) & "(s4099t0b10H")

				ptPosition.Y = mPosParticipantName.Y + CheckVertOffset
				ptPosition.X = mPosParticipantName.X
				AppendString(ptPosition, Check.ParticipantName, sb)
			End If
		End If

		' Print the clinic and agency
		If mPosAgency <> Nothing Then
			ptPosition.Y = mPosAgency.Y + CheckVertOffset
			ptPosition.X = mPosAgency.X
			AppendString(ptPosition, Check.Agency, sb)
		End If

		If mPosClinic <> Nothing Then
			ptPosition.Y = mPosClinic.Y + CheckVertOffset
			ptPosition.X = mPosClinic.X
			AppendString(ptPosition, Check.Clinic, sb)
		End If

		' Print the rest of the check
		ptPosition.Y = mPosStateWicId.Y + CheckVertOffset
		ptPosition.X = mPosStateWicId.X
		AppendString(ptPosition, Check.StateWicId, sb)

		ptPosition.Y = mPosFirstDateToUse.Y + CheckVertOffset
		ptPosition.X = mPosFirstDateToUse.X
		AppendString(ptPosition, Check.FDTU, sb)

		ptPosition.Y = mPosLastDateToUse.Y + CheckVertOffset
		ptPosition.X = mPosLastDateToUse.X
		AppendString(ptPosition, Check.LDTU, sb)

		' The check number is printed at 8 pitch with stroke weight 3 rather than 0, and the next
		' field is set back to 10 pitch.
		sb.Append(Chr(27) & "(s4099t3b8H")

		ptPosition.Y = mPosCheckNumber.Y + CheckVertOffset
		ptPosition.X = mPosCheckNumber.X
		AppendString(ptPosition, Check.CheckNumber, sb)

		' Printed only when the IsCLN_CVBPrintNotToExceed() setting is on; a zero amount shows as
		' asterisks.
		If IsCLN_CVBPrintNotToExceed() Then
			sb.Append(Chr(27) & "(s4099t0b10H")
			ptPosition.Y = mPosNotToExceedValue.Y + CheckVertOffset
			ptPosition.X = mPosNotToExceedValue.X
			AppendString(ptPosition, Check.NotToExceedValueFormatted, sb)
		End If

		' Item lines use 12 pitch for MN and for statewide pricing, and 10 pitch otherwise.
		If GetStateProfileCd() = "MN" Then
			sb.Append(Chr(27) & "(s4099t0b12H")
		Else
			If IsUseStateWidePricing() Then
				sb.Append(Chr(27) & "(s4099t0b12H")
			Else
				sb.Append(Chr(27) & "(s4099t0b10H")
			End If
		End If

		For ItemOnCheck = 0 To Check.ItemsOnCheck.Count - 1
			CheckItem = CType(Check.ItemsOnCheck.Item(ItemOnCheck), CheckItem)
			If GetStateProfileCd() = "MN" Then
				' This changes the CheckItem object in the caller's list, so the padded quantity
				' stays after printing. PadLeft(3) leaves values of three or more characters
				' unchanged, so printing again adds nothing.
				CheckItem.Quanity = CheckItem.Quanity.PadLeft(3, " "c)
			End If
			PrintCheckItem(CheckNum, ItemOnCheck, CheckItem.Quanity, CheckItem.Description, sb)
		Next

		PrintCheckItem(CheckNum, ItemOnCheck, "", "XXX END OF ORDER XXX", sb)

		sb.Append(Chr(27) & "(s4099t0b10H")

		' Each MICR field is printed only if it is present and not empty, so a check can carry any
		' subset of the three.
		If mPrintMicr Then
			If Not Check.AuxOnUs Is Nothing Then
				If Check.AuxOnUs.Length > 0 Then
					Dim sbMicr As New Text.StringBuilder
					Dim Checkdigit As Integer
					sbMicr.Append("O")
					sbMicr.Append(Check.AuxOnUs)
					If mIncludeCheckDigit Then
						' The digit is 9 minus the AuxOnUs value mod 9. For "123456", 123456 mod 9
						' = 3, so "6" is appended; a remainder of 0 gives "9". Text that is not
						' numeric makes Convert.ToDecimal throw, and the exception leaves
						' PrintChecks.
						Checkdigit = Convert.ToInt32(9 - (Convert.ToDecimal(Check.AuxOnUs) Mod 9))
						sbMicr.Append(Convert.ToString(Checkdigit))
					End If

					sbMicr.Append("O")
					ptPosition.Y = mPosEndAuxOnUs.Y + CheckVertOffset
					' Right-aligns the field. For "O1234566O" (9 characters) the start is End.X -
					' 10 × 75 = End.X - 750; the extra one counts the space that AppendMicr writes
					' before the value.
					ptPosition.X = mPosEndAuxOnUs.X - ((sbMicr.Length + 1) * CharWidthAt600Dpi)
					AppendMicr(ptPosition, sbMicr.ToString, sb)
				End If
			End If

			If Not Check.Transit Is Nothing Then
				If Check.Transit.Length > 0 Then
					Dim sbMicr As New Text.StringBuilder

					' Transit is enclosed in "T" on both sides, while AuxOnUs used "O". The report
					' path uses other delimiter letters for the same fields.
					sbMicr.Append("T")
					sbMicr.Append(Check.Transit)
					sbMicr.Append("T")
					ptPosition.Y = mPosEndTransit.Y + CheckVertOffset
					ptPosition.X = mPosEndTransit.X - ((sbMicr.Length + 1) * CharWidthAt600Dpi)
					AppendMicr(ptPosition, sbMicr.ToString, sb)

				End If
			End If

			If Not Check.OnUs Is Nothing Then
				If Check.OnUs.Length > 0 Then
					Dim sbMicr As New Text.StringBuilder

					' OnUs gets a closing delimiter only, and is right-aligned to mPosEndOnUs in
					' the same way as the other fields.
					sbMicr.Append(Check.OnUs)
					sbMicr.Append("O")
					ptPosition.Y = mPosEndOnUs.Y + CheckVertOffset
					ptPosition.X = mPosEndOnUs.X - ((sbMicr.Length + 1) * CharWidthAt600Dpi)
					AppendMicr(ptPosition, sbMicr.ToString, sb)
				End If
			End If

		End If

	End Sub

	''' <summary>
	''' Prints a void check at slot CheckNum. It uses fixed VOID text instead of any Check data, has
	''' no end-of-order line and no MICR fields, and always prints seven order lines.
	''' </summary>
	Private Sub PrintVoidCheck(ByVal CheckNum As Integer, ByVal sb As Text.StringBuilder)
		Dim ItemNumber As Integer
		Dim ptPosition As New Point
		Dim CheckVertOffset As Single
		CheckVertOffset = CheckNum * mCheckHeight

        sb.Append(Chr(27) & "(s4099t0b10H")

        If IsUseStateWidePricing() Then
            ptPosition.Y = mPosParticipantLastName.Y + CheckVertOffset
            ptPosition.X = mPosParticipantLastName.X
            AppendString(ptPosition, "VOID VOID VOID", sb)

            ptPosition.Y = mPosParticipantFirstName.Y + CheckVertOffset
            ptPosition.X = mPosParticipantFirstName.X
            AppendString(ptPosition, "VOID VOID VOID", sb)

            ptPosition.Y = mPosAgencyServiceSite.Y + CheckVertOffset
            ptPosition.X = mPosAgencyServiceSite.X
            ' Velvirex new check
            '32083 - WIC Telephone ID 'VOID' does not match the format MOhhh-hhh-hhhh for a Telephone ID.
            AppendString(ptPosition, "VOID", sb)

            ptPosition.Y = mPosAgencyPhone.Y + CheckVertOffset
            ptPosition.X = mPosAgencyPhone.X
            AppendString(ptPosition, "VOID", sb)

            ptPosition.Y = mPosMaxPrice.Y + CheckVertOffset
            ptPosition.X = mPosMaxPrice.X

            AppendString(ptPosition, "VOID", sb)
        Else
            ptPosition.Y = mPosParticipantName.Y + CheckVertOffset
            ptPosition.X = mPosParticipantName.X
            AppendString(ptPosition, "VOID VOID VOID VOID", sb)
        End If

        ptPosition.Y = mPosStateWicId.Y + CheckVertOffset
		ptPosition.X = mPosStateWicId.X
		AppendString(ptPosition, "VOID", sb)

		ptPosition.Y = mPosFirstDateToUse.Y + CheckVertOffset
		ptPosition.X = mPosFirstDateToUse.X
		AppendString(ptPosition, "VOID", sb)

		ptPosition.Y = mPosLastDateToUse.Y + CheckVertOffset
		ptPosition.X = mPosLastDateToUse.X
		AppendString(ptPosition, "VOID", sb)

		sb.Append(Chr(27) & "(s4099t3b8H")

		ptPosition.Y = mPosCheckNumber.Y + CheckVertOffset
		ptPosition.X = mPosCheckNumber.X
		AppendString(ptPosition, "VOID", sb)

		sb.Append(Chr(27) & "(s4099t0b10H")

		For ItemNumber = 0 To 6
			PrintCheckItem(CheckNum, ItemNumber, "000", "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID ", sb)
		Next
	End Sub

    ''' <summary>
    ''' Places one order line. ItemOnCheck selects the line within the check and CheckOnPage the
    ''' slot on the page; the quantity and the description each keep their own X.
    ''' </summary>
    Private Sub PrintCheckItem(ByVal CheckOnPage As Integer, _
                               ByVal ItemOnCheck As Integer, _
                               ByVal Qty As String, _
                               ByVal Description As String, _
                               ByVal sb As Text.StringBuilder)
        Dim ptPosition As New Point
        Dim ItemVertOffset As Integer
        ItemVertOffset = (CheckOnPage * mCheckHeight) + (ItemOnCheck * mPosCheckItemOffset.Y)

        ptPosition.Y = mPosCheckItemFirstQty.Y + ItemVertOffset

        'If check line is more than 2 characters, start 1 space to left (704872)
        If Qty.Trim.Length > 2 AndAlso Not IsUseStateWidePricing() _
                AndAlso Not mIssuanceType = CheckProcess.IssuanceTypeEnum.eDairy Then
            ' Quantities longer than two characters after trimming start 20 units further left,
            ' except with statewide pricing or dairy issuance.
            ptPosition.X = mPosCheckItemFirstQty.X - 20
        Else
            ptPosition.X = mPosCheckItemFirstQty.X
        End If

        ' Reduce the size for Synevel check printing if the quantity length is more than 2
        If Qty.Trim.Length > 2 AndAlso Not IsUseStateWidePricing() _
                AndAlso Not GetStateProfileCd() = "MN" _
                AndAlso Not mIssuanceType = CheckProcess.IssuanceTypeEnum.eDairy Then
            ' The same long quantities also get the narrower 16-pitch font, except with statewide
            ' pricing, for the MN profile, or for dairy issuance.
            AppendString(ptPosition, Qty, sb, True)
        Else
            AppendString(ptPosition, Qty, sb)
        End If

        ptPosition.Y = mPosCheckItemFirstDescription.Y + ItemVertOffset
        ptPosition.X = mPosCheckItemFirstDescription.X
        AppendString(ptPosition, Description, sb)
    End Sub

	''' <summary>
	''' Moves the cursor to position, selects the MICR font by id, writes a space and the value, and
	''' then selects the default primary font again. This return to the default font is why ordinary
	''' text can follow any MICR field.
	''' </summary>
	Private Sub AppendMicr(ByVal position As Point, ByVal value As String, ByVal sb As Text.StringBuilder)
		sb.Append(Chr(27) & "*p" & position.X & "x" & position.Y & "Y" & _
	Chr(27) & "(30802X" & Chr(27) & "&k15H " & value & Chr(27) & "(3@")
	End Sub

    ''' <summary>
    ''' Moves the cursor to position and writes a space and the value. The optional flag puts the
    ''' 16-pitch font command in front of the value.
    ''' </summary>
    Private Sub AppendString(ByVal position As Point, ByVal value As String, ByVal sb As Text.StringBuilder, Optional ByVal reduceFontSize As Boolean = False)
        If Not reduceFontSize Then
            sb.Append(Chr(27) & "*p" & position.X & "x" & position.Y & "Y " & value)
        Else
            Dim escSeq As String = Chr(27) & "(s4099t0b16H" ' Pitch of 16.66 chars per inch. This will make the string fit on the check
            value = escSeq & value
            sb.Append(Chr(27) & "*p" & position.X & "x" & position.Y & "Y " & value)
        End If
    End Sub


	''''''''''''' START - SYNEVEL SYSTEM TEST REVEALED CHECK PRINTING DEPENDENCIES

	'-----------------------------------------------------------------------------------------------------------------------------
	' START>  Main code to write information to Check,
	'           designed for WIC Check Printing on Windows PCL5
	'-----------------------------------------------------------------------------------------------------------------------------
	Public Sub PrintChecks_MT()

		' Sends one report per page. Each page is one SynevelChecks data row whose column sets 1,
		' 2 and 3 hold the checks in slots 0, 1 and 2. Nothing is sent when Checks is empty.
		Dim SynevelChecks As New SynevelChecks

		' Create the table row
		Dim SynevelDR As SynevelChecks.DataTable1Row = CType(SynevelChecks.DataTable1.NewRow(), SynevelChecks.DataTable1Row)

		' Reset CheckNum and CheckOnPage
		Dim CheckNum As Integer
		Dim CheckOnPage As Integer
		CheckNum = 0
		CheckOnPage = 0

		Dim CurrentCheck As Check

        ' CheckNum is the slot on the current page. The same row SynevelDR collects the slots
        ' until the page is full.
        For mCheckCount = 0 To mChecks.Count - 1

			CurrentCheck = CType(mChecks.Item(mCheckCount), Check)
			If CurrentCheck.IsVoided Then
				PrintVoidCheck_MT(CheckNum, SynevelChecks, SynevelDR)
			Else
				PrintCheck_MT(CheckNum, CType(mChecks.Item(mCheckCount), Check), SynevelChecks, SynevelDR)
			End If


			' When 3 Checks are populated on to a single page
			If CheckNum = (mChecksPerPage - 1) Then

				' Add the row with the data to the table
				SynevelChecks.DataTable1.Rows.Add(SynevelDR)

				' Print the document here once for every 3 checks
				ReportManager.SendReportToPrinter(SynevelChecks, Nothing, SynevelChecksReportPath, WIC.[Shared].Settings.PrinterType.Report, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Simplex)

				' A new dataset and row per page, so the next page's columns start empty instead
				' of keeping values from the page just sent.
				SynevelChecks = New SynevelChecks

				SynevelDR = CType(SynevelChecks.DataTable1.NewRow(), SynevelChecks.DataTable1Row)
				'reset checknum
				CheckNum = 0
			Else
				' Increment the check number
				CheckNum += 1
			End If

		Next

		' A partial last page has its remaining slots filled with void columns and is then sent
		' like a full page. With 4 checks and 3 per page, slot 0 holds check 3 and slots 1 and 2
		' become void.
		If ((CheckNum <> 0) And (CheckNum <= (mChecksPerPage - 1))) Then
			For CheckOnPage = CheckNum To (mChecksPerPage - 1)
				PrintVoidCheck_MT(CheckOnPage, SynevelChecks, SynevelDR)

			Next
			' Add the row with the data to the table
			SynevelChecks.DataTable1.Rows.Add(SynevelDR)

			' Print the document here once for every 3 checks
			ReportManager.SendReportToPrinter(SynevelChecks, Nothing, SynevelChecksReportPath, WIC.[Shared].Settings.PrinterType.Report, 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Simplex)

			SynevelChecks = New SynevelChecks


			SynevelDR = CType(SynevelChecks.DataTable1.NewRow(), SynevelChecks.DataTable1Row)
		End If


	End Sub
	'-----------------------------------------------------------------------------------------------------------------------------
	' END>  'Main code to write information to Check,
	'           designed for WIC Check Printing on Windows PCL5
	'-----------------------------------------------------------------------------------------------------------------------------

	'-----------------------------------------------------------------------------------------------------------------------------
	' START>  'Subroutine to print a Check on a check page
	'-----------------------------------------------------------------------------------------------------------------------------
	Private Sub PrintCheck_MT(ByVal CheckNum As Integer, ByVal Check As Check, ByRef SynevelChecks As SynevelChecks, ByRef SynevelDR As SynevelChecks.DataTable1Row)

		' Initialize
		Dim ItemOnCheck As Integer = 0

		Dim blnPrintMICR As Boolean = False


		' Loop thru check items for determining item number
		For Each CheckItem As CheckItem In Check.ItemsOnCheck


			' Writes the check into the column set for slot CheckNum. Only slots 0 to 2 have
			' columns, so the check-level fields are written again on every pass of the item loop.
			Select Case CheckNum
				Case 0			' Check 1

					' Column suffix 1 stands for slot 0. The same field names with suffix 2 and 3
					' serve slots 1 and 2.
					SynevelDR!CheckNumber1 = Check.CheckNumber
					' Format participant's name per PER SCR MO-1180
					' MO-1180: Change the Wic ID to Check Number and Change the Check Number to Wic ID
					If Len(Trim(Check.ParticipantLastName)) > 0 And Len(Trim(Check.ParticipantFirstName)) > 0 Then
						' Both name parts must be non-blank after trimming. VB's Trim and Len
						' treat Nothing as empty, so a missing part falls back to ParticipantName.
						SynevelDR!LastName1 = BuildParticipantName(Check.ParticipantFirstName, "", Check.ParticipantLastName)
					Else
						SynevelDR!LastName1 = Check.ParticipantName
					End If
					SynevelDR!StateWicId1 = Check.StateWicId
					SynevelDR!FDTU1 = Check.FDTU
					SynevelDR!LDTU1 = Check.LDTU
					SynevelDR!ServiceSite1 = Check.AgencyServiceSite
					' Only the first seven items have line columns; an eighth or later item gets
					' no line of its own.
					Select Case ItemOnCheck
						Case 0 ' Line 1
							SynevelDR!QTY_C1_L1 = CheckItem.Quanity
							SynevelDR!DESC_C1_L1 = CheckItem.Description
						Case 1 ' Line 2
							SynevelDR!QTY_C1_L2 = CheckItem.Quanity
							SynevelDR!DESC_C1_L2 = CheckItem.Description
						Case 2 ' Line 3
							SynevelDR!QTY_C1_L3 = CheckItem.Quanity
							SynevelDR!DESC_C1_L3 = CheckItem.Description
						Case 3 ' Line 4
							SynevelDR!QTY_C1_L4 = CheckItem.Quanity
							SynevelDR!DESC_C1_L4 = CheckItem.Description
						Case 4 ' Line 5
							SynevelDR!QTY_C1_L5 = CheckItem.Quanity
							SynevelDR!DESC_C1_L5 = CheckItem.Description
						Case 5 ' Line 6
							SynevelDR!QTY_C1_L6 = CheckItem.Quanity
							SynevelDR!DESC_C1_L6 = CheckItem.Description
						Case 6 ' Line 7
							SynevelDR!QTY_C1_L7 = CheckItem.Quanity
							SynevelDR!DESC_C1_L7 = CheckItem.Description
					End Select

					' Fill in the NUmber of the First Unused Line on the order block to place XXX END OF ORDER XXX
					Select Case Check.ItemsOnCheck.Count + 1
						Case 1 : SynevelDR!DESC_C1_L1 = "XXX END OF ORDER XXX"
						Case 2 : SynevelDR!DESC_C1_L2 = "XXX END OF ORDER XXX"
						Case 3 : SynevelDR!DESC_C1_L3 = "XXX END OF ORDER XXX"
						Case 4 : SynevelDR!DESC_C1_L4 = "XXX END OF ORDER XXX"
						Case 5 : SynevelDR!DESC_C1_L5 = "XXX END OF ORDER XXX"
						Case 6 : SynevelDR!DESC_C1_L6 = "XXX END OF ORDER XXX"
						Case 7 : SynevelDR!DESC_C1_L7 = "XXX END OF ORDER XXX"
						Case 8 : SynevelDR!DESC_C1_L8 = "XXX END OF ORDER XXX"
						Case Else
					End Select

				' Slot 1 fills the column set with suffix 2 using the same rules as slot 0.
				Case 1			' Check 2
					' Format participant's name per PER SCR MO-1180
					' MO-1180: Change the Wic ID to Check Number and Change the Check Number to Wic ID
					SynevelDR!CheckNumber2 = Check.CheckNumber
					If Len(Trim(Check.ParticipantLastName)) > 0 And Len(Trim(Check.ParticipantFirstName)) > 0 Then
						SynevelDR!LastName2 = BuildParticipantName(Check.ParticipantFirstName, "", Check.ParticipantLastName)
					Else
						SynevelDR!LastName2 = Check.ParticipantName
					End If
					SynevelDR!StateWicId2 = Check.StateWicId
					SynevelDR!FDTU2 = Check.FDTU
					SynevelDR!LDTU2 = Check.LDTU
					SynevelDR!ServiceSite2 = Check.AgencyServiceSite
					Select Case ItemOnCheck
						Case 0 ' Line 1
							SynevelDR!QTY_C2_L1 = CheckItem.Quanity
							SynevelDR!DESC_C2_L1 = CheckItem.Description
						Case 1 ' Line 2
							SynevelDR!QTY_C2_L2 = CheckItem.Quanity
							SynevelDR!DESC_C2_L2 = CheckItem.Description
						Case 2 ' Line 3
							SynevelDR!QTY_C2_L3 = CheckItem.Quanity
							SynevelDR!DESC_C2_L3 = CheckItem.Description
						Case 3 ' Line 4
							SynevelDR!QTY_C2_L4 = CheckItem.Quanity
							SynevelDR!DESC_C2_L4 = CheckItem.Description
						Case 4 ' Line 5
							SynevelDR!QTY_C2_L5 = CheckItem.Quanity
							SynevelDR!DESC_C2_L5 = CheckItem.Description
						Case 5 ' Line 6
							SynevelDR!QTY_C2_L6 = CheckItem.Quanity
							SynevelDR!DESC_C2_L6 = CheckItem.Description
						Case 6 ' Line 7
							SynevelDR!QTY_C2_L7 = CheckItem.Quanity
							SynevelDR!DESC_C2_L7 = CheckItem.Description
					End Select

					' Fill in the NUmber of the First Unused Line on the order block to place XXX END OF ORDER XXX
					Select Case Check.ItemsOnCheck.Count + 1

						Case 1 : SynevelDR!DESC_C2_L1 = "XXX END OF ORDER XXX"
						Case 2 : SynevelDR!DESC_C2_L2 = "XXX END OF ORDER XXX"
						Case 3 : SynevelDR!DESC_C2_L3 = "XXX END OF ORDER XXX"
						Case 4 : SynevelDR!DESC_C2_L4 = "XXX END OF ORDER XXX"
						Case 5 : SynevelDR!DESC_C2_L5 = "XXX END OF ORDER XXX"
						Case 6 : SynevelDR!DESC_C2_L6 = "XXX END OF ORDER XXX"
						Case 7 : SynevelDR!DESC_C2_L7 = "XXX END OF ORDER XXX"
						Case 8 : SynevelDR!DESC_C2_L8 = "XXX END OF ORDER XXX"
						Case Else
					End Select


				' Slot 2 fills the column set with suffix 3 using the same rules as slot 0.
				Case 2			' Check 3


					SynevelDR!CheckNumber3 = Check.CheckNumber
					' Format participant's name per PER SCR MO-1180
					' MO-1180: Change the Wic ID to Check Number and Change the Check Number to Wic ID
					If Len(Trim(Check.ParticipantLastName)) > 0 And Len(Trim(Check.ParticipantFirstName)) > 0 Then
						SynevelDR!LastName3 = BuildParticipantName(Check.ParticipantFirstName, "", Check.ParticipantLastName)
					Else
						SynevelDR!LastName3 = Check.ParticipantName
					End If
					SynevelDR!StateWicId3 = Check.StateWicId
					SynevelDR!FDTU3 = Check.FDTU
					SynevelDR!LDTU3 = Check.LDTU
					SynevelDR!ServiceSite3 = Check.AgencyServiceSite
					Select Case ItemOnCheck
						Case 0 ' Line 1
							SynevelDR!QTY_C3_L1 = CheckItem.Quanity
							SynevelDR!DESC_C3_L1 = CheckItem.Description
						Case 1 ' Line 2
							SynevelDR!QTY_C3_L2 = CheckItem.Quanity
							SynevelDR!DESC_C3_L2 = CheckItem.Description
						Case 2 ' Line 3
							SynevelDR!QTY_C3_L3 = CheckItem.Quanity
							SynevelDR!DESC_C3_L3 = CheckItem.Description
						Case 3 ' Line 4
							SynevelDR!QTY_C3_L4 = CheckItem.Quanity
							SynevelDR!DESC_C3_L4 = CheckItem.Description
						Case 4 ' Line 5
							SynevelDR!QTY_C3_L5 = CheckItem.Quanity
							SynevelDR!DESC_C3_L5 = CheckItem.Description
						Case 5 ' Line 6
							SynevelDR!QTY_C3_L6 = CheckItem.Quanity
							SynevelDR!DESC_C3_L6 = CheckItem.Description
						Case 6 ' Line 7
							SynevelDR!QTY_C3_L7 = CheckItem.Quanity
							SynevelDR!DESC_C3_L7 = CheckItem.Description
					End Select

					' Fill in the NUmber of the First Unused Line on the order block to place XXX END OF ORDER XXX
					Select Case Check.ItemsOnCheck.Count + 1
						Case 1 : SynevelDR!DESC_C3_L1 = "XXX END OF ORDER XXX"
						Case 2 : SynevelDR!DESC_C3_L2 = "XXX END OF ORDER XXX"
						Case 3 : SynevelDR!DESC_C3_L3 = "XXX END OF ORDER XXX"
						Case 4 : SynevelDR!DESC_C3_L4 = "XXX END OF ORDER XXX"
						Case 5 : SynevelDR!DESC_C3_L5 = "XXX END OF ORDER XXX"
						Case 6 : SynevelDR!DESC_C3_L6 = "XXX END OF ORDER XXX"
						Case 7 : SynevelDR!DESC_C3_L7 = "XXX END OF ORDER XXX"
						Case 8 : SynevelDR!DESC_C3_L8 = "XXX END OF ORDER XXX"
						Case Else
					End Select

				' A slot number above 2 has no columns, so nothing about the check is written for
				' it.
				Case Else
			End Select
			' Counts items by hand, because the loop walks the items with For Each.
			ItemOnCheck += 1
		Next



		' The MICR column for the slot is built in three steps: AuxOnUs first, which sets the
		' column, then Transit and OnUs, which append to it. The order matters because only the
		' first step replaces the column's value.
		If mPrintMicr Then
			If Not Check.AuxOnUs Is Nothing Then
				'Generate Aux On Us MICR
				If Check.AuxOnUs.Length > 0 Then
                    Dim sbMicr As New Text.StringBuilder
                    Dim Checkdigit As Integer
                    sbMicr.Append("C")
                    sbMicr.Append(Check.AuxOnUs)
                    If mIncludeCheckDigit Then
                        ' Uses the same mod-9 check digit as the PCL path, so both outputs carry
                        ' the same AuxOnUs digits.
                        Checkdigit = Convert.ToInt32(9 - (Convert.ToDecimal(Check.AuxOnUs) Mod 9))
                        sbMicr.Append(Convert.ToString(Checkdigit))
                    End If

                    sbMicr.Append("C")

                    Select Case CheckNum
                        Case 0
                            SynevelDR!MICR1 = sbMicr.ToString
                        Case 1
                            SynevelDR!MICR2 = sbMicr.ToString
                        Case 2
                            SynevelDR!MICR3 = sbMicr.ToString
                    End Select

                End If
            End If


			'Generate a Transit MICR
			If Not Check.Transit Is Nothing Then
				If Check.Transit.Length > 0 Then

                    Dim sbMicr As New Text.StringBuilder

                    sbMicr.Append("A")
                    sbMicr.Append(Check.Transit)
                    sbMicr.Append("A")

                    Select Case CheckNum
                        Case 0
                            ' Transit is added after a single space. With AuxOnUs "123456" plus
                            ' its check digit, this gives "C1234566C A" followed by the transit
                            ' number and "A".
                            SynevelDR!MICR1 += " " & sbMicr.ToString
                        Case 1
                            SynevelDR!MICR2 += " " & sbMicr.ToString
                        Case 2
                            SynevelDR!MICR3 += " " & sbMicr.ToString
                    End Select
				End If
			End If

			' Generate an on us MICR
			If Not Check.OnUs Is Nothing Then
                If Check.OnUs.Length > 0 Then
                    Dim sbMicr As New Text.StringBuilder

                    sbMicr.Append(Check.OnUs)
                    sbMicr.Append("C")

                    Select Case CheckNum
                        Case 0
                            ' OnUs is added after four spaces. With OnUs "987" the column ends in
                            ' "    987C".
                            SynevelDR!MICR1 += ("    " & sbMicr.ToString)
                        Case 1
                            SynevelDR!MICR2 += ("    " & sbMicr.ToString)
                        Case 2
                            SynevelDR!MICR3 += ("    " & sbMicr.ToString)
                    End Select
				End If
			End If

		End If

	End Sub
	'-----------------------------------------------------------------------------------------------------------------------------
	' END>  'Subroutine to print a Check on a check page
	'-----------------------------------------------------------------------------------------------------------------------------
	'''''''''''''''''''' END SYNEVEL


	'-----------------------------------------------------------------------------------------------------------------------------
	' START>  'Subroutine to print a void to Check on a check page
	'-----------------------------------------------------------------------------------------------------------------------------
	Private Sub PrintVoidCheck_MT(ByVal CheckNum As Integer, ByRef SynevelChecks As SynevelChecks, ByRef SynevelDR As SynevelChecks.DataTable1Row)

		' Fills the columns of slot CheckNum with VOID text and seven "000" order lines. No end
		' marker and no MICR column are written, and slots above 2 write nothing.
		Select Case CheckNum
			Case 0			' Check 1

				SynevelDR!LastName1 = "VOID VOID VOID VOID"
				SynevelDR!StateWicId1 = "VOID"
				SynevelDR!FDTU1 = "VOID"
				SynevelDR!LDTU1 = "VOID"
				SynevelDR!CheckNumber1 = "VOID"
				SynevelDR!ServiceSite1 = "VOID"


				SynevelDR!QTY_C1_L1 = "000"
				SynevelDR!DESC_C1_L1 = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID "
				SynevelDR!QTY_C1_L2 = "000"
				SynevelDR!DESC_C1_L2 = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID "
				SynevelDR!QTY_C1_L3 = "000"
				SynevelDR!DESC_C1_L3 = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID "
				SynevelDR!QTY_C1_L4 = "000"
				SynevelDR!DESC_C1_L4 = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID "
				SynevelDR!QTY_C1_L5 = "000"
				SynevelDR!DESC_C1_L5 = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID "
				SynevelDR!QTY_C1_L6 = "000"
				SynevelDR!DESC_C1_L6 = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID "
				SynevelDR!QTY_C1_L7 = "000"
				SynevelDR!DESC_C1_L7 = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID "

			Case 1			' Check 2


				SynevelDR!LastName2 = "VOID VOID VOID VOID"
				SynevelDR!StateWicId2 = "VOID"
				SynevelDR!FDTU2 = "VOID"
				SynevelDR!LDTU2 = "VOID"
				SynevelDR!CheckNumber2 = "VOID"

				SynevelDR!ServiceSite2 = "VOID"

				SynevelDR!QTY_C2_L1 = "000"
				SynevelDR!DESC_C2_L1 = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID "
				SynevelDR!QTY_C2_L2 = "000"
				SynevelDR!DESC_C2_L2 = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID "
				SynevelDR!QTY_C2_L3 = "000"
				SynevelDR!DESC_C2_L3 = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID "
				SynevelDR!QTY_C2_L4 = "000"
				SynevelDR!DESC_C2_L4 = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID "
				SynevelDR!QTY_C2_L5 = "000"
				SynevelDR!DESC_C2_L5 = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID "
				SynevelDR!QTY_C2_L6 = "000"
				SynevelDR!DESC_C2_L6 = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID "
				SynevelDR!QTY_C2_L7 = "000"
				SynevelDR!DESC_C2_L7 = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID "


			Case 2			' Check 3

				SynevelDR!LastName3 = "VOID VOID VOID VOID"
				SynevelDR!StateWicId3 = "VOID"
				SynevelDR!FDTU3 = "VOID"
				SynevelDR!LDTU3 = "VOID"
				SynevelDR!CheckNumber3 = "VOID"
				SynevelDR!ServiceSite3 = "VOID"


				SynevelDR!QTY_C3_L1 = "000"
				SynevelDR!DESC_C3_L1 = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID "
				SynevelDR!QTY_C3_L2 = "000"
				SynevelDR!DESC_C3_L2 = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID "
				SynevelDR!QTY_C3_L3 = "000"
				SynevelDR!DESC_C3_L3 = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID "
				SynevelDR!QTY_C3_L4 = "000"
				SynevelDR!DESC_C3_L4 = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID "
				SynevelDR!QTY_C3_L5 = "000"
				SynevelDR!DESC_C3_L5 = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID "
				SynevelDR!QTY_C3_L6 = "000"
				SynevelDR!DESC_C3_L6 = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID "
				SynevelDR!QTY_C3_L7 = "000"
				SynevelDR!DESC_C3_L7 = "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID "

			' Slots above 2 have no columns in the row.
			Case Else

		End Select

	End Sub
	'-----------------------------------------------------------------------------------------------------------------------------
	' END>  'Subroutine to print a void to Check on a check page
	'-----------------------------------------------------------------------------------------------------------------------------
	''''''''''''' END  - SYNEVEL SYSTEM TEST REVEALED CHECK PRINTING DEPENDENCIES

	' The following procedures are omitted in NOS-CHECK printing
	'-----------------------------------------------------------------------------------------------------------------------------
	' START> END OF "" WINDOWS PRINTING SUBROUTINES
	'-----------------------------------------------------------------------------------------------------------------------------
	' Used this part to fill the check format upto the state of Synevel.
	' The windows printing code is reused for Synevel check printing with respect to the requirement DEF-171
	' Check document class inherits PrintDocument class, to handle printing of a generalized document (checks in this case)
	' in windows
	Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
		' Begin print event
		mPrintPreviewFont = New Font("Courier New", 10)
	End Sub

	''' <summary>
	''' Raises the base class's OnPrintPage, which fires the PrintPage event for the given arguments
	''' without drawing any checks.
	''' </summary>
	Public Sub CallBasePrint(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
		MyBase.OnPrintPage(e)
	End Sub


	''' <summary>
	''' Draws one page per call. The Static n keeps the index of the first check for the next page,
	''' so the print framework repeats the call for as long as HasMorePages is True.
	''' </summary>
	Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
		MyBase.OnPrintPage(e)

		' A Static local in an instance method belongs to this instance and keeps its value
		' between pages; it is set back to 0 once the last page is done, so a later print starts
		' from the first check.
		Static n As Integer

		' Start printing the checks
		' Initialize
		Dim ItemOnCheck As Integer  ' the item number on a particular check
		Dim CheckOnPage As Integer  ' the check number on a particular page
		Dim CurrentCheck As Check ' current check object

		' Initialize the check on the page
		CheckOnPage = 0

		' move the cursor to the initial print position before printing a group of Checks
		e.Graphics.PageUnit = GraphicsUnit.Point

		' Initialize the check start count
		For mCheckCount = n To mChecks.Count - 1
			' Keeps n equal to the check being drawn, so that adding 1 after a full page points to
			' the first check of the next page.
			n = mCheckCount
			PrintCheck(CheckOnPage, CType(mChecks.Item(mCheckCount), Check), e)

			' Set the position for the next check to print
			If CheckOnPage = mChecksPerPage - 1 Then
				CheckOnPage = 0
				' With 5 checks and 3 per page, page one draws checks 0 to 2 and n becomes 3,
				' which is at most 4, so another page follows. Page two draws checks 3 and 4 and
				' leaves the loop with the page partly filled.
				n += 1
				If (n <= (mChecks.Count - 1)) Then
					e.HasMorePages = True
					Exit Sub
				Else
					e.HasMorePages = False
					n = 0
					Exit Sub
				End If
			Else : CheckOnPage += 1
			End If

		Next

		' Reached when the checks run out before the page is full; printing ends and n is reset.
		e.HasMorePages = False
		n = 0 'Reset this variable: document is already printed

	End Sub

	''' <summary>
	''' Frees the preview font made in OnBeginPrint. The Nothing check allows an end without a
	''' matching begin, and clearing the field stops a second call from disposing the font twice.
	''' </summary>
	Protected Overrides Sub OnEndPrint(ByVal e As PrintEventArgs)
		'ends print event
		If mPrintPreviewFont IsNot Nothing Then
			mPrintPreviewFont.Dispose()
			mPrintPreviewFont = Nothing
		End If

	End Sub

	''' <summary>
	''' Draws one check at slot CheckNum with the single preview font. Long names are not scaled and
	''' no MICR fields are drawn; agency and clinic appear only when their positions are not (0,0).
	''' </summary>
	Private Sub PrintCheck(ByVal CheckNum As Integer, ByVal Check As Check, ByVal e As PrintPageEventArgs)
		Dim ItemOnCheck As Integer
		Dim ptPosition As New Point
		Dim CheckVertOffset As Single
		CheckVertOffset = CheckNum * mCheckHeight

		If IsUseStateWidePricing() Then
			ptPosition.Y = mPosParticipantLastName.Y + CheckVertOffset
			ptPosition.X = mPosParticipantLastName.X
			AppendString(ptPosition, Check.ParticipantLastName, e)

			ptPosition.Y = mPosParticipantFirstName.Y + CheckVertOffset
			ptPosition.X = mPosParticipantFirstName.X
			AppendString(ptPosition, Check.ParticipantFirstName, e)

			ptPosition.Y = mPosAgencyServiceSite.Y + CheckVertOffset
			ptPosition.X = mPosAgencyServiceSite.X
			AppendString(ptPosition, Check.AgencyServiceSite, e)

			ptPosition.Y = mPosAgencyPhone.Y + CheckVertOffset
			ptPosition.X = mPosAgencyPhone.X
			AppendString(ptPosition, Check.AgencyPhone, e)

			ptPosition.Y = mPosMaxPrice.Y + CheckVertOffset
			ptPosition.X = mPosMaxPrice.X
			AppendString(ptPosition, Check.MaxPrice, e)
		Else
			ptPosition.Y = mPosParticipantName.Y + CheckVertOffset
			ptPosition.X = mPosParticipantName.X
			AppendString(ptPosition, Check.ParticipantName, e)
		End If

		ptPosition.Y = mPosStateWicId.Y + CheckVertOffset
		ptPosition.X = mPosStateWicId.X
		AppendString(ptPosition, Check.StateWicId, e)


		ptPosition.Y = mPosFirstDateToUse.Y + CheckVertOffset
		ptPosition.X = mPosFirstDateToUse.X
		AppendString(ptPosition, Check.FDTU, e)

		ptPosition.Y = mPosLastDateToUse.Y + CheckVertOffset
		ptPosition.X = mPosLastDateToUse.X
		AppendString(ptPosition, Check.LDTU, e)

		Dim CheckItem As CheckItem

		For Each CheckItem In Check.ItemsOnCheck
			' ItemOnCheck is 0 on entry and counts up by hand, so after the loop it equals the
			' item count and points at the first free line.
			PrintCheckItem(CheckNum, ItemOnCheck, CheckItem.Quanity, CheckItem.Description, e)
			ItemOnCheck += 1
		Next
		PrintCheckItem(CheckNum, ItemOnCheck, "", "XXX END OF ORDER XXX", e)

		If IsCLN_CVBPrintNotToExceed() Then
			ptPosition.Y = mPosNotToExceedValue.Y + CheckVertOffset
			ptPosition.X = mPosNotToExceedValue.X
			AppendString(ptPosition, Check.NotToExceedValueFormatted, e)
		End If

		If mPosAgency <> Nothing Then
			ptPosition.Y = mPosAgency.Y + CheckVertOffset
			ptPosition.X = mPosAgency.X
			AppendString(ptPosition, Check.Agency, e)
		End If

		If mPosClinic <> Nothing Then
			ptPosition.Y = mPosClinic.Y + CheckVertOffset
			ptPosition.X = mPosClinic.X
			AppendString(ptPosition, Check.Clinic, e)
		End If
	End Sub

	''' <summary>
	''' Uses the same offset formula as the PCL PrintCheckItem, but always draws the quantity at its
	''' layout X, with no shift or font change for long values.
	''' </summary>
	Private Sub PrintCheckItem(ByVal CheckOnPage As Integer, _
							   ByVal ItemOnCheck As Integer, _
							   ByVal Qty As String, _
							   ByVal Description As String, _
							   ByVal e As PrintPageEventArgs)
		Dim ptPosition As New Point
		Dim ItemVertOffset As Integer
		ItemVertOffset = (CheckOnPage * mCheckHeight) + (ItemOnCheck * mPosCheckItemOffset.Y)

		ptPosition.Y = mPosCheckItemFirstQty.Y + ItemVertOffset
		ptPosition.X = mPosCheckItemFirstQty.X
		AppendString(ptPosition, Qty, e)

		ptPosition.Y = mPosCheckItemFirstDescription.Y + ItemVertOffset
		ptPosition.X = mPosCheckItemFirstDescription.X
		AppendString(ptPosition, Description, e)
	End Sub

	Private Sub AppendString(ByVal position As Point, ByVal value As String, ByVal e As PrintPageEventArgs)

		' OnPrintPage sets PageUnit to Point, and 0.12 equals 72/600, which turns layout units
		' into points: an X of 1200 becomes 144 points. The font used is the one created in
		' OnBeginPrint.
		e.Graphics.DrawString(value, Me.mPrintPreviewFont, Brushes.Black, CSng(position.X * 0.12), CSng(position.Y * 0.12))

	End Sub
	'-----------------------------------------------------------------------------------------------------------------------------
	' END> END OF "" WINDOWS PRINTING SUBROUTINES
	'-----------------------------------------------------------------------------------------------------------------------------
End Class
