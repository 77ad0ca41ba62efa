' Builds printer-ready PCL text for WIC checks that list food items by base food category, and can
' also draw the same checks through System.Drawing for print preview. The constructor reads field
' positions, per-field font strings and per-category justification flags from
' CheckDocumentCustom.xml. The state-wide pricing and agency/clinic business rules decide which of
' its elements are read. PrintChecks wraps the job in PJL commands and places ChecksPerPage checks
' on each page, offsetting every Y by slot × CheckHeight; it pads a partial last page with void
' checks, and its helpers emit fields through AppendString and AppendMicr. The preview overrides
' keep a static check index across OnPrintPage calls and scale the same 600-unit coordinates to
' points.
Imports System.IO
Imports System.Text
Imports System.Drawing
Imports System.Drawing.Printing
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Common.Enums

''' <summary>
''' Extends CheckDocument and uses its Checks, ChecksPerPage, OverlayId, PaperSourceName,
''' PrinterPassword, OnusText, IncludeCheckDigit and PrintMicr members. The layout state is loaded
''' by the constructor and then read by both the PCL path and the preview path.
''' </summary>
Public Class CheckDocumentCustom
    Inherits CheckDocument

    Private Shared ReadOnly SynevelChecksReportPath As String = String.Concat(AppDomain.CurrentDomain.BaseDirectory, "..\Reports\SynevelCheckPrinting.rpt")


    ''' <summary>
    ''' Vertical distance, in the layout file's units, between successive checks on one page. Each
    ''' print method multiplies it by the check's 0-based slot index, so with CheckHeight 2000 the
    ''' third check is drawn 4000 units below the first.
    ''' </summary>
    Private mCheckHeight As Int32
    ''' <summary>
    ''' Private copy of the layout's ChecksPerPage that PrintChecks uses for page breaks. The
    ''' preview path reads the inherited ChecksPerPage instead, and the constructor sets both to the
    ''' same value.
    ''' </summary>
    Private mChecksPerPage As Int32
    ''' <summary>
    ''' Each position is both a public field and a property. Point is a structure, so changing X or
    ''' Y through a property getter only alters a copy, while the field can be changed in place.
    ''' SetPointValue relies on receiving these fields ByRef.
    ''' </summary>
    Public mPosStateWicId As Point
    Public mPosParticipantName As Point
    Public mPosParticipantLastName As Point
    Public mPosParticipantFirstName As Point
    Public mPosAgencyServiceSite As Point
    Public mPosAgencyPhone As Point
    Public mPosFirstDateToUse As Point
    Public mPosMaxPrice As Point
    Public mPosLastDateToUse As Point
    Public mPosCheckNumber As Point
    Public mPosCheckItemFirstQty As Point
    Public mPosCheckItemFirstDescription As Point
    Public mPosCheckItemOffset As Point
    Public mPosEndAuxOnUs As Point
    Public mPosEndTransit As Point
    Public mPosEndOnUs As Point
    Public mPosEndOnUs2 As Point
    Public mPosEndOnUs2Text As Point
    Public mPosNotToExceedValue As Point
    ' T1456266
    Public mPosAgency As Point
    Public mPosClinic As Point
    Private mOnusTextFont As String
    Private mIssuanceType As String
    Private mNameMaxNumber As Integer
    Private mVoidedCheck As Check
    Private mPrintPreviewFont As Font
    ''' <summary>
    ''' Shared loop variable: PrintChecks and OnPrintPage both use it as their For counter, and
    ''' neither relies on its value on entry.
    ''' </summary>
    Private mCheckCount As Integer
    Private mPaperSource As PaperSourceType
    Private mStateCode As String
    ''' <summary>
    ''' Width of one MICR character in 600-per-inch units, 75 units being 1/8 inch. PrintCheck
    ''' subtracts (length + 1) times this from each MICR end point so the line ends there. The
    ''' constructor also places the on-us label this many units above the on-us value.
    ''' </summary>
    Private Const CharWidthAt600Dpi As Integer = 75
    Private mUseStateWidePricing As Boolean
    Private mPrintStars As Boolean

    Private mCheckFontID As Integer
    ''' <summary>
    ''' These hold the Font attribute text of matching layout elements exactly as read. Unlike the
    ''' nested classes' *Font properties, they are not passed through GetPCLFontString; they are
    ''' rewritten at print time by replacing '?(' and '? (' with the escape character and '('.
    ''' </summary>
    Private mParticipantNamePCLFontString As String
    Private mOnusPCLFontString As String
    Private mOnusValuePCLFontString As String
    Private mPartFirstNamePCLFontString As String
    Private mPartLastNamePCLFontString As String
    Private mAgencyPCLFontString As String
    Private mAgencyPhonePCLFontString As String
    Private mServiceSitePCLFontString As String
    Private mServiceSiteValuePCLFontString As String
    Private mStateWicIDPCLFontString As String
    Private mFDTUPCLFontString As String
    Private mLDTUPCLFontString As String
    Private mCheckNumberPCLFontString As String
    Private mNTEPCLFontString As String
    Private mMaxPricePCLFontString As String
    Private mAuxEndOnusPCLFontString As String
    Private mEndTransitPCLFontString As String
    Private mEndOnusTextPCLFontString As String


    ''' <summary>
    ''' Description font for each base food category, chosen in PrintCheckItem by
    ''' BaseFoodCategoryID. The letter in each name matches the BFC{letter}Description element it is
    ''' read from; letters H and K have no field.
    ''' </summary>
    Private mBFCADescriptionPCLFontString As String
    Private mBFCBDesriptionPCLFontString As String
    Private mBFCCDesriptionPCLFontString As String
    Private mBFCDDesriptionPCLFontString As String
    Private mBFCEDesriptionPCLFontString As String
    Private mBFCFDesriptionPCLFontString As String
    Private mBFCGDesriptionPCLFontString As String
    Private mBFCIDesriptionPCLFontString As String
    Private mBFCJDesriptionPCLFontString As String
    Private mBFCLDesriptionPCLFontString As String
    Private mBFCMDesriptionPCLFontString As String
    Private mBFCNDesriptionPCLFontString As String
    Private mBFCODesriptionPCLFontString As String
    Private mEndOfOrderPCLFontString As String

    ''' <summary>
    ''' Justification flags read from the RightJustified attribute of each BFC{letter}Quantity
    ''' element. When a flag is set, PrintCheckItem left-pads the quantity to two characters and the
    ''' preview pads it to three.
    ''' </summary>
    Private mBFCARightJustify As Boolean
    Private mBFCBRightJustify As Boolean
    Private mBFCCRightJustify As Boolean
    Private mBFCDRightJustify As Boolean
    Private mBFCERightJustify As Boolean
    Private mBFCFRightJustify As Boolean
    Private mBFCGRightJustify As Boolean
    Private mBFCIRightJustify As Boolean
    Private mBFCJRightJustify As Boolean
    Private mBFCLRightJustify As Boolean
    Private mBFCMRightJustify As Boolean
    Private mBFCNRightJustify As Boolean
    Private mBFCORightJustify As Boolean

    ''' <summary>
    ''' Values assigned through these outer-class properties are stored as given; OnusTextFont is
    ''' the only outer property whose setter converts its input with GetPCLFontString.
    ''' </summary>
    Public Property BFCADescriptionPCLFontString() As String
        Get
            Return mBFCADescriptionPCLFontString
        End Get
        Set(ByVal value As String)
            mBFCADescriptionPCLFontString = value
        End Set
    End Property
    Public Property EndOnusTextPCLFontString() As String
        Get
            Return mEndOnusTextPCLFontString
        End Get
        Set(value As String)
            mEndOnusTextPCLFontString = value
        End Set
    End Property
    Public Property EndTransitPCLFontString() As String
        Get
            Return mEndTransitPCLFontString
        End Get
        Set(value As String)
            mEndTransitPCLFontString = value
        End Set
    End Property
    Public Property AuxEndOnusPCLFontString() As String
        Get
            Return mAuxEndOnusPCLFontString
        End Get
        Set(value As String)
            mAuxEndOnusPCLFontString = value
        End Set
    End Property
    Public Property NTEPCLFontString() As String
        Get
            Return mNTEPCLFontString
        End Get
        Set(value As String)
            mNTEPCLFontString = value
        End Set
    End Property
    Public Property MaxPricePCLFontString() As String
        Get
            Return mMaxPricePCLFontString
        End Get
        Set(value As String)
            mMaxPricePCLFontString = value
        End Set
    End Property
    Public Property CheckNumberPCLFontString() As String
        Get
            Return mCheckNumberPCLFontString
        End Get
        Set(value As String)
            mCheckNumberPCLFontString = value
        End Set
    End Property
    Public Property LDTUPCLFontString() As String
        Get
            Return mLDTUPCLFontString
        End Get
        Set(value As String)
            mLDTUPCLFontString = value
        End Set
    End Property
    Public Property FDTUPCLFontString() As String
        Get
            Return mFDTUPCLFontString
        End Get
        Set(value As String)
            mFDTUPCLFontString = value
        End Set
    End Property
    Public Property StateWicIDPCLFontString() As String
        Get
            Return mStateWicIDPCLFontString
        End Get
        Set(value As String)
            mStateWicIDPCLFontString = value
        End Set
    End Property
    Public Property ServiceSitePCLFontString() As String
        Get
            Return mServiceSitePCLFontString
        End Get
        Set(value As String)
            mServiceSitePCLFontString = value
        End Set
    End Property
    Public Property ServiceSiteValuePCLFontString() As String
        Get
            Return mServiceSiteValuePCLFontString
        End Get
        Set(value As String)
            mServiceSiteValuePCLFontString = value
        End Set
    End Property
    Public Property AgencyPhonePCLFontString() As String
        Get
            Return mAgencyPhonePCLFontString
        End Get
        Set(value As String)
            mAgencyPhonePCLFontString = value
        End Set
    End Property
    Public Property AgencyPCLFontString() As String
        Get
            Return mAgencyPCLFontString
        End Get
        Set(value As String)
            mAgencyPCLFontString = value
        End Set
    End Property
    Public Property PartFirstNamePCLFontString() As String
        Get
            Return mPartFirstNamePCLFontString
        End Get
        Set(value As String)
            mPartFirstNamePCLFontString = value
        End Set
    End Property
    Public Property PartLastNamePCLFontString() As String
        Get
            Return mPartLastNamePCLFontString
        End Get
        Set(value As String)
            mPartLastNamePCLFontString = value
        End Set
    End Property
    Public Property OnusPCLFontString() As String
        Get
            Return mOnusPCLFontString
        End Get
        Set(value As String)
            mOnusPCLFontString = value
        End Set
    End Property
    Public Property OnusValuePCLFontString() As String
        Get
            Return mOnusValuePCLFontString
        End Get
        Set(value As String)
            mOnusValuePCLFontString = value
        End Set
    End Property
    Public Property CheckFontID() As Integer
        Get
            Return mCheckFontID
        End Get
        Set(ByVal value As Integer)
            mCheckFontID = value
        End Set
    End Property

    Public Property ParticipantNamePCLFontString() As String
        Get
            Return mParticipantNamePCLFontString
        End Get
        Set(ByVal value As String)
            mParticipantNamePCLFontString = value
        End Set
    End Property
    ''' <summary>
    ''' Only stored here: the constructor and both print paths branch on
    ''' BusinessRules.IsUseStateWidePricing directly, so setting this property does not change the
    ''' layout that is read or printed.
    ''' </summary>
    Public Property UseStateWidePricing() As Boolean
        Get
            Return mUseStateWidePricing
        End Get
        Set(ByVal value As Boolean)
            mUseStateWidePricing = value
        End Set
    End Property

    ''' <summary>
    ''' The setter converts its input with GetPCLFontString, so reading the property back returns
    ''' the converted text rather than the value assigned. For example, assigning "10" reads back as
    ''' "0b12H".
    ''' </summary>
    Public Property OnusTextFont() As String
        Get
            Return mOnusTextFont
        End Get
        Set(ByVal value As String)
            mOnusTextFont = GetPCLFontString(value)
        End Set
    End Property
    Public Property CheckHeight() As Int32
        Get
            Return mCheckHeight
        End Get
        Set(ByVal value As Int32)
            mCheckHeight = value
        End Set
    End Property
    Public Property NameMaxNumber() As Integer
        Get
            Return mNameMaxNumber
        End Get
        Set(ByVal value As Integer)
            mNameMaxNumber = value
        End Set
    End Property


    Public Property PosStateWicId() As Point
        Get
            Return mPosStateWicId
        End Get
        Set(ByVal value As Point)
            mPosStateWicId = value
        End Set
    End Property
    Public Property PosParticipantName() As Point
        Get
            Return mPosParticipantName
        End Get
        Set(ByVal value As Point)
            mPosParticipantName = value
        End Set
    End Property
    Public Property PosParticipantLastName() As Point
        Get
            Return mPosParticipantLastName
        End Get
        Set(ByVal value As Point)
            mPosParticipantLastName = value
        End Set
    End Property
    Public Property PosParticipantFirstName() As Point
        Get
            Return mPosParticipantFirstName
        End Get
        Set(ByVal value As Point)
            mPosParticipantFirstName = value
        End Set
    End Property
    Public Property PosAgencyServiceSite() As Point
        Get
            Return mPosAgencyServiceSite
        End Get
        Set(ByVal value As Point)
            mPosAgencyServiceSite = value
        End Set
    End Property
    Public Property PosAgencyPhone() As Point
        Get
            Return mPosAgencyPhone
        End Get
        Set(ByVal value As Point)
            mPosAgencyPhone = value
        End Set
    End Property
    Public Property PosFirstDateToUse() As Point
        Get
            Return mPosFirstDateToUse
        End Get
        Set(ByVal value As Point)
            mPosFirstDateToUse = value
        End Set
    End Property
    Public Property PosMaxPrice() As Point
        Get
            Return mPosMaxPrice
        End Get
        Set(ByVal value As Point)
            mPosMaxPrice = value
        End Set
    End Property

    Public Property PosLastDateToUse() As Point
        Get
            Return mPosLastDateToUse
        End Get
        Set(ByVal value As Point)
            mPosLastDateToUse = value
        End Set
    End Property
    Public Property PosCheckNumber() As Point
        Get
            Return mPosCheckNumber
        End Get
        Set(ByVal value As Point)
            mPosCheckNumber = value
        End Set
    End Property
    Public Property PosCheckItemFirstQty() As Point
        Get
            Return mPosCheckItemFirstQty
        End Get
        Set(ByVal value As Point)
            mPosCheckItemFirstQty = value
        End Set
    End Property
    Public Property PosCheckItemFirstDescription() As Point
        Get
            Return mPosCheckItemFirstDescription
        End Get
        Set(ByVal value As Point)
            mPosCheckItemFirstDescription = value
        End Set
    End Property
    Public Property PosCheckItemOffset() As Point
        Get
            Return mPosCheckItemOffset
        End Get
        Set(ByVal value As Point)
            mPosCheckItemOffset = value
        End Set
    End Property
    Public Property PosEndAuxOnUs() As Point
        Get
            Return mPosEndAuxOnUs
        End Get
        Set(ByVal value As Point)
            mPosEndAuxOnUs = value
        End Set
    End Property
    Public Property PosEndTransit() As Point
        Get
            Return mPosEndTransit
        End Get
        Set(ByVal value As Point)
            mPosEndTransit = value
        End Set
    End Property
    Public Property PosEndOnUs() As Point
        Get
            Return mPosEndOnUs
        End Get
        Set(ByVal value As Point)
            mPosEndOnUs = value
        End Set
    End Property
    Public Property PosEndOnUs2() As Point
        Get
            Return mPosEndOnUs2
        End Get
        Set(ByVal value As Point)
            mPosEndOnUs2 = value
        End Set
    End Property
    Public Property PosEndOnUs2Text() As Point
        Get
            Return mPosEndOnUs2Text
        End Get
        Set(ByVal value As Point)
            mPosEndOnUs2Text = value
        End Set
    End Property
    Public Property PosNotToExceedValue() As Point
        Get
            Return mPosNotToExceedValue
        End Get
        Set(ByVal value As Point)
            mPosNotToExceedValue = value
        End Set
    End Property
    ' T1456266
    Public Property PosAgency() As Point
        Get
            Return mPosAgency
        End Get
        Set(ByVal value As Point)
            mPosAgency = value
        End Set
    End Property
    Public Property PosClinic() As Point
        Get
            Return mPosClinic
        End Get
        Set(ByVal value As Point)
            mPosClinic = value
        End Set
    End Property

    Public Property PrintStars() As Boolean
        Get
            Return mPrintStars
        End Get
        Set(ByVal value As Boolean)
            mPrintStars = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a PCL font fragment in two independent steps. First, a first letter of A, C, G or T
    ''' (any case) picks an escape with a typeface number. Second, an exact match of "14", "12",
    ''' "10", "9" or "8" appends a stroke-weight-0 pitch setting. Traced: "Arial" yields only the
    ''' typeface escape, "12" yields only "0b10H", and any other input, including "", yields an
    ''' empty string. A Nothing input throws on ToUpper.
    ''' </summary>
    Public Function GetPCLFontString(ByVal fontSize As String) As String
        Dim pclFontString As String = ""

        Select Case Microsoft.VisualBasic.Left(fontSize.ToUpper(), 1)
            Case "A"
                pclFontString = ControlChars.Esc + "(s16602t"
            Case "C"
                pclFontString = ControlChars.Esc + "(s4099t"
            Case "G"
                pclFontString = ControlChars.Esc + "(s4197t"
            Case "T"
                pclFontString = ControlChars.Esc + "(s16901t"
        End Select

        ' The comparison is against the whole string, so values such as "11" or " 12" append
        ' nothing.
        Select Case fontSize
            Case "14"
                pclFontString = pclFontString & "0b8H"
            Case "12"
                pclFontString = pclFontString & "0b10H"
            Case "10"
                pclFontString = pclFontString & "0b12H"
            Case "9"
                pclFontString = pclFontString & "0b14H"
            Case "8"
                pclFontString = pclFontString & "0b16H"

        End Select
        Return pclFontString
    End Function

    ''' <summary>
    ''' Check subtype whose *Font setters store the fragments produced by its own GetPCLFontString.
    ''' CheckFontID, PCLFontString and BaseFoodCategoryID are stored unchanged.
    ''' </summary>
    Public Class CheckCustom
        Inherits Check

        Private mStateWicIDFont As String
        Private mParticipantNameFont As String
        Private mParticipantLastNameFont As String
        Private mParticipantFirstNameFont As String
        Private mAgencyServiceSiteFont As String
        Private mAgencyPhoneFont As String
        Private mFDTUFont As String
        Private mMaxPriceFont As String
        Private mLDTUFont As String
        Private mCheckNumberFont As String
        Private mAuxOnUsFont As String
        Private mTransitFont As String
        Public mOnUsFont As String
        Private mEndOnUsFont As String
        Private mNotToExceedValueFont As String
        Private mClinicFont As String
        Private mAgencyFont As String

        Private mBaseFoodCategoryID As String

        Private mCheckFontID As Integer
        Private mPCLFontString As String


        Public Property BaseFoodCategoryID() As String
            Get
                Return mBaseFoodCategoryID
            End Get
            Set(ByVal value As String)
                mBaseFoodCategoryID = value
            End Set
        End Property
        Public Property NotToExceedValueFont() As String
            Get
                Return mNotToExceedValueFont
            End Get
            Set(ByVal value As String)
                mNotToExceedValueFont = GetPCLFontString(value)
            End Set
        End Property
        Public Property OnusFont() As String
            Get
                Return mOnUsFont
            End Get
            Set(ByVal value As String)
                mOnUsFont = GetPCLFontString(value)
            End Set
        End Property
        Public Property StateWicIDFont() As String
            Get
                Return mStateWicIDFont
            End Get
            Set(ByVal value As String)
                mStateWicIDFont = GetPCLFontString(value)
            End Set
        End Property
        Public Property ParticipantNameFont() As String
            Get
                Return mParticipantNameFont
            End Get
            Set(ByVal value As String)
                mParticipantNameFont = GetPCLFontString(value)
            End Set
        End Property
        Public Property ParticipantFirstNameFont() As String
            Get
                Return mParticipantFirstNameFont
            End Get
            Set(ByVal value As String)
                mParticipantFirstNameFont = GetPCLFontString(value)
            End Set
        End Property
        Public Property ParticipantLastNameFont() As String
            Get
                Return mParticipantLastNameFont
            End Get
            Set(ByVal value As String)
                mParticipantLastNameFont = GetPCLFontString(value)
            End Set
        End Property
        Public Property AgencyServiceSiteFont() As String
            Get
                Return mAgencyServiceSiteFont
            End Get
            Set(ByVal value As String)
                mAgencyServiceSiteFont = GetPCLFontString(value)
            End Set
        End Property
        ' T1456266
        Public Property AgencyFont() As String
            Get
                Return mAgencyFont
            End Get
            Set(ByVal value As String)
                mAgencyFont = GetPCLFontString(value)
            End Set
        End Property
        Public Property AgencyPhoneFont() As String
            Get
                Return mAgencyPhoneFont
            End Get
            Set(ByVal value As String)
                mAgencyPhoneFont = GetPCLFontString(value)
            End Set
        End Property
        Public Property ClinicFont() As String
            Get
                Return mClinicFont
            End Get
            Set(ByVal value As String)
                mClinicFont = GetPCLFontString(value)
            End Set
        End Property


        Public Property MaxPriceFont() As String
            Get
                Return mMaxPriceFont
            End Get
            Set(ByVal value As String)
                mMaxPriceFont = GetPCLFontString(value)
            End Set
        End Property

        Public Property FDTUFont() As String
            Get
                Return mFDTUFont
            End Get
            Set(ByVal value As String)
                mFDTUFont = GetPCLFontString(value)
            End Set
        End Property
        Public Property LDTUFont() As String
            Get
                Return mLDTUFont
            End Get
            Set(ByVal value As String)
                mLDTUFont = GetPCLFontString(value)
            End Set
        End Property
        Public Property CheckNumberFont() As String
            Get
                Return mCheckNumberFont
            End Get
            Set(ByVal value As String)
                mCheckNumberFont = GetPCLFontString(value)
            End Set
        End Property
        Public Property AuxOnusFont() As String
            Get
                Return mAuxOnUsFont
            End Get
            Set(ByVal value As String)
                mAuxOnUsFont = GetPCLFontString(value)
            End Set
        End Property
        Public Property TransitFont() As String
            Get
                Return mTransitFont
            End Get
            Set(ByVal value As String)
                mTransitFont = GetPCLFontString(value)
            End Set
        End Property
        Public Property EndOnusFont() As String
            Get
                Return mEndOnUsFont
            End Get
            Set(ByVal value As String)
                mEndOnUsFont = GetPCLFontString(value)
            End Set
        End Property

        Public Property CheckFontID() As Integer
            Get
                Return mCheckFontID
            End Get
            Set(ByVal value As Integer)
                mCheckFontID = value
            End Set
        End Property

        Public Property PCLFontString() As String
            Get
                Return mPCLFontString
            End Get
            Set(ByVal value As String)
                mPCLFontString = value
            End Set
        End Property

        ''' <summary>
        ''' Same two-step lookup as the outer GetPCLFontString. The nested class needs its own copy
        ''' because its setters have no outer instance through which to call the outer method.
        ''' </summary>
        Public Function GetPCLFontString(ByVal fontSize As String) As String
            Dim pclFontString As String = ""

            Select Case Microsoft.VisualBasic.Left(fontSize.ToUpper(), 1)
                Case "A"
                    pclFontString = ControlChars.Esc + "(s16602t"
                Case "C"
                    pclFontString = ControlChars.Esc + "(s4099t"
                Case "G"
                    pclFontString = ControlChars.Esc + "(s4197t"
                Case "T"
                    pclFontString = ControlChars.Esc + "(s16901t"
            End Select

            Select Case fontSize
                Case "14"
                    pclFontString = pclFontString & "0b8H"
                Case "12"
                    pclFontString = pclFontString & "0b10H"
                Case "10"
                    pclFontString = pclFontString & "0b12H"
                Case "9"
                    pclFontString = pclFontString & "0b14H"
                Case "8"
                    pclFontString = pclFontString & "0b16H"

            End Select
            Return pclFontString
        End Function


    End Class

    ''' <summary>
    ''' CheckItem subtype. PrintCheck iterates a check's items as this type, so any plain CheckItem
    ''' in ItemsOnCheck makes the For Each cast throw on the PCL path.
    ''' </summary>
    Public Class CheckItemCustom
        Inherits CheckItem

        Private mQuantityFont As String
        Private mDescriptionFont As String
        Private mRightJustifyQty As Boolean

        Private mCheckFontID As Integer
        Private mPCLFontString As String


        Public Property CheckFontID() As Integer
            Get
                Return mCheckFontID
            End Get
            Set(ByVal value As Integer)
                mCheckFontID = value
            End Set
        End Property
        Public Property PCLFontString() As String
            Get
                Return mPCLFontString
            End Get
            Set(ByVal value As String)
                mPCLFontString = value
            End Set
        End Property
        Public Property QuantityFont() As String
            Get
                Return mQuantityFont
            End Get
            Set(ByVal value As String)
                mQuantityFont = GetPCLFontString(value)
            End Set
        End Property
        Public Property DescriptionFont() As String
            Get
                Return mDescriptionFont
            End Get
            Set(ByVal value As String)
                mDescriptionFont = GetPCLFontString(value)
            End Set
        End Property
        Public Property RightJustifyQty() As Boolean
            Get
                Return mRightJustifyQty
            End Get
            Set(ByVal value As Boolean)
                mRightJustifyQty = value
            End Set
        End Property



        ''' <summary>
        ''' Identical font-fragment lookup, used by the QuantityFont and DescriptionFont setters.
        ''' </summary>
        Public Function GetPCLFontString(ByVal fontSize As String) As String
            Dim pclFontString As String = ""

            Select Case Microsoft.VisualBasic.Left(fontSize.ToUpper(), 1)
                Case "A"
                    pclFontString = ControlChars.Esc + "(s16602t"
                Case "C"
                    pclFontString = ControlChars.Esc + "(s4099t"
                Case "G"
                    pclFontString = ControlChars.Esc + "(s4197t"
                Case "T"
                    pclFontString = ControlChars.Esc + "(s16901t"
            End Select

            Select Case fontSize
                Case "14"
                    pclFontString = pclFontString & "0b8H"
                Case "12"
                    pclFontString = pclFontString & "0b10H"
                Case "10"
                    pclFontString = pclFontString & "0b12H"
                Case "9"
                    pclFontString = pclFontString & "0b14H"
                Case "8"
                    pclFontString = pclFontString & "0b16H"

            End Select
            Return pclFontString

        End Function


    End Class

    ''' <summary>
    ''' The loaded document and its first Layout element are kept after construction. The preview
    ''' AppendString looks up FontFamily and FontSize on oLayout for every string it draws.
    ''' </summary>
    Private XmlDoc As New Xml.XmlDocument
    Private oLayout As Xml.XmlNode
    Private mStateProfile As StateProfile

    ''' <summary>
    ''' Loads the layout only if CheckDocumentCustom.xml exists in the application base directory.
    ''' If it does not, every position stays (0,0), the font strings stay Nothing, and ChecksPerPage
    ''' is not set here. Any exception during loading, such as a missing element or attribute or a
    ''' non-integer value, is shown in a message box and construction continues with whatever was
    ''' read before the failure.
    ''' </summary>
    Sub New()
        Dim iCol As Integer = 0
        Dim iRow As Integer = 1
        Dim iCheck As Integer = 2

        Try
            ' Every position starts at (0,0). For the agency, clinic and on-us label and value,
            ' PrintCheck treats a position equal to Nothing, which for Point is (0,0), as not
            ' configured, so those fields stay unprinted unless the layout sets them.
            mPosStateWicId = New Point
            mPosParticipantName = New Point
            mPosParticipantLastName = New Point
            mPosParticipantFirstName = New Point
            mPosAgencyServiceSite = New Point
            mPosAgencyPhone = New Point
            mPosFirstDateToUse = New Point
            mPosMaxPrice = New Point
            mPosLastDateToUse = New Point
            mPosCheckNumber = New Point
            mPosCheckItemFirstQty = New Point
            mPosCheckItemFirstDescription = New Point
            mPosCheckItemOffset = New Point
            mPosEndAuxOnUs = New Point
            mPosEndTransit = New Point
            mPosEndOnUs = New Point
            mPosEndOnUs2 = New Point
            mPosEndOnUs2Text = New Point
            mPosNotToExceedValue = New Point
            mPosAgency = New Point
            mPosClinic = New Point

            If File.Exists(AppDomain.CurrentDomain.BaseDirectory & "CheckDocumentCustom.xml") Then
                ' With no resolver, resources the document refers to externally, such as a DTD or
                ' external entities, are not fetched during Load.
                XmlDoc.XmlResolver = Nothing
                XmlDoc.Load(AppDomain.CurrentDomain.BaseDirectory & "CheckDocumentCustom.xml")

                ' Only the first Layout element is used. If there is none, oLayout is Nothing, the
                ' next line throws, and the Catch reports it.
                Dim oNodes As Xml.XmlNodeList = XmlDoc.GetElementsByTagName("Layout")
                oLayout = oNodes.Item(0)

                ' CheckHeight and ChecksPerPage are required integer attributes of Layout.
                ' ChecksPerPage goes both to the private copy used by PrintChecks and to the
                ' inherited property used by the preview.
                CheckHeight = Integer.Parse(oLayout.Attributes.GetNamedItem("CheckHeight").Value)
                mChecksPerPage = Integer.Parse(oLayout.Attributes.GetNamedItem("ChecksPerPage").Value)
                ChecksPerPage = mChecksPerPage

                ' The state-wide pricing layout prints the last and first names separately, plus
                ' agency, phone and maximum price. The other layout prints a single participant
                ' name, the on-us label and value, and the not-to-exceed value. Elements guarded
                ' by an Is Nothing test here are optional.
                If BusinessRules.IsUseStateWidePricing Then
                    ' T1456266, use Clinic/Agency info
                    If ((oLayout.SelectSingleNode("ParticipantLastName") Is Nothing)) = False Then
                        SetPointValue(mPosParticipantLastName, oLayout.SelectSingleNode("ParticipantLastName"))
                        mPartLastNamePCLFontString = oLayout.SelectSingleNode("ParticipantLastName").Attributes.GetNamedItem("Font").Value
                    End If
                    If ((oLayout.SelectSingleNode("ParticipantFirstName") Is Nothing)) = False Then
                        SetPointValue(mPosParticipantFirstName, oLayout.SelectSingleNode("ParticipantFirstName"))
                        mPartFirstNamePCLFontString = oLayout.SelectSingleNode("ParticipantFirstName").Attributes.GetNamedItem("Font").Value
                    End If
                    ' use AgencyServiceSite here
                    If ((oLayout.SelectSingleNode("Agency") Is Nothing)) = False Then
                        ' The Agency element supplies the AgencyServiceSite position and the
                        ' service-site font here. It is read again below for mPosAgency and the
                        ' agency font, so one element drives both positions.
                        SetPointValue(mPosAgencyServiceSite, oLayout.SelectSingleNode("Agency"))
                        mServiceSitePCLFontString = oLayout.SelectSingleNode("Agency").Attributes.GetNamedItem("Font").Value
                    End If
                    If ((oLayout.SelectSingleNode("AgencyPhone") Is Nothing)) = False Then
                        SetPointValue(mPosAgencyPhone, oLayout.SelectSingleNode("AgencyPhone"))
                        mAgencyPhonePCLFontString = oLayout.SelectSingleNode("AgencyPhone").Attributes.GetNamedItem("Font").Value
                    End If

                    If ((oLayout.SelectSingleNode("MaxPrice") Is Nothing)) = False Then  'Should not be null
                        SetPointValue(mPosMaxPrice, oLayout.SelectSingleNode("MaxPrice"))
                        mMaxPricePCLFontString = oLayout.SelectSingleNode("MaxPrice").Attributes.GetNamedItem("Font").Value
                    End If

                    If ((oLayout.SelectSingleNode("MaxPrice") Is Nothing)) = False Then  'Should not be null
                        SetPointValue(mPosMaxPrice, oLayout.SelectSingleNode("MaxPrice"))
                        mMaxPricePCLFontString = oLayout.SelectSingleNode("MaxPrice").Attributes.GetNamedItem("Font").Value
                    End If
                    If ((oLayout.SelectSingleNode("Agency") Is Nothing)) = False Then 'Should not be null
                        SetPointValue(mPosAgency, oLayout.SelectSingleNode("Agency"))
                        mAgencyPCLFontString = oLayout.SelectSingleNode("Agency").Attributes.GetNamedItem("Font").Value

                    End If
                Else
                    ' When OnUsText exists, its inner text becomes OnusText and OnUsEnd becomes
                    ' required. The on-us value is placed at OnUsEnd, and the label at the same
                    ' point moved 75 units up the page; for example, yPos 1500 puts the label at Y
                    ' 1425.
                    If ((oLayout.SelectSingleNode("OnUsText") Is Nothing)) = False Then  'Should not be null
                        OnusText = oLayout.SelectSingleNode("OnUsText").InnerText
                        mOnusPCLFontString = oLayout.SelectSingleNode("OnUsText").Attributes.GetNamedItem("Font").Value
                        SetPointValue(mPosEndOnUs2Text, oLayout.SelectSingleNode("OnUsEnd"))
                        mOnusValuePCLFontString = oLayout.SelectSingleNode("OnUsEnd").Attributes.GetNamedItem("Font").Value
                        SetPointValue(mPosEndOnUs2, oLayout.SelectSingleNode("OnUsEnd"))
                        mPosEndOnUs2Text.Y = mPosEndOnUs2Text.Y - (CharWidthAt600Dpi)
                    End If
                    ' ParticipantName is required in this layout; if it is missing, SetPointValue
                    ' throws and the rest of the load is skipped.
                    SetPointValue(mPosParticipantName, oLayout.SelectSingleNode("ParticipantName"))
                    mParticipantNamePCLFontString = oLayout.SelectSingleNode("ParticipantName").Attributes.GetNamedItem("Font").Value
                    If ((oLayout.SelectSingleNode("NotToExceedValue") Is Nothing)) = False Then 'Should not be null
                        SetPointValue(mPosNotToExceedValue, oLayout.SelectSingleNode("NotToExceedValue"))
                        mNTEPCLFontString = oLayout.SelectSingleNode("NotToExceedValue").Attributes.GetNamedItem("Font").Value
                    End If
                End If
                ' The elements from here on are required in both layouts. Each missing one raises
                ' an exception that stops the remaining reads. OnUsEnd, read below, also marks
                ' where the bottom MICR line ends.
                SetPointValue(mPosStateWicId, oLayout.SelectSingleNode("StateWicId"))
                mStateWicIDPCLFontString = oLayout.SelectSingleNode("StateWicId").Attributes.GetNamedItem("Font").Value


                SetPointValue(mPosFirstDateToUse, oLayout.SelectSingleNode("FirstDateToUse"))
                mFDTUPCLFontString = oLayout.SelectSingleNode("FirstDateToUse").Attributes.GetNamedItem("Font").Value
                SetPointValue(mPosLastDateToUse, oLayout.SelectSingleNode("LastDateToUse"))
                mLDTUPCLFontString = oLayout.SelectSingleNode("LastDateToUse").Attributes.GetNamedItem("Font").Value


                SetPointValue(mPosCheckNumber, oLayout.SelectSingleNode("CheckNumber"))
                mCheckNumberPCLFontString = oLayout.SelectSingleNode("CheckNumber").Attributes.GetNamedItem("Font").Value


                ' Only the first item row is positioned in the file: BFCAQuantity and
                ' BFCADescription give the row-0 points. The CheckItemOffset attribute of Layout
                ' is the Y step between rows, so row n sits n × offset below row 0. The offset's X
                ' is forced to 0, which keeps all rows in the same columns.
                SetPointValue(mPosCheckItemFirstQty, oLayout.SelectSingleNode("BFCAQuantity"))
                SetPointValue(mPosCheckItemFirstDescription, oLayout.SelectSingleNode("BFCADescription"))
                mPosCheckItemOffset.X = 0
                mPosCheckItemOffset.Y = Integer.Parse(oLayout.Attributes.GetNamedItem("CheckItemOffset").Value)

                SetPointValue(mPosEndAuxOnUs, oLayout.SelectSingleNode("AuxOnUsEnd"))
                mAuxEndOnusPCLFontString = oLayout.SelectSingleNode("AuxOnUsEnd").Attributes.GetNamedItem("Font").Value

                SetPointValue(mPosEndTransit, oLayout.SelectSingleNode("TransitEnd"))
                mEndTransitPCLFontString = oLayout.SelectSingleNode("TransitEnd").Attributes.GetNamedItem("Font").Value

                SetPointValue(mPosEndOnUs, oLayout.SelectSingleNode("OnUsEnd"))
                mEndOnusTextPCLFontString = oLayout.SelectSingleNode("OnUsEnd").Attributes.GetNamedItem("Font").Value

                ' This runs after the layout branches, so whenever MaxPrice exists its position
                ' and font replace any NotToExceedValue settings read above. The not-to-exceed
                ' value is then printed at the MaxPrice point.
                If ((oLayout.SelectSingleNode("MaxPrice") Is Nothing)) = False Then 'Should not be null
                    SetPointValue(mPosNotToExceedValue, oLayout.SelectSingleNode("MaxPrice"))
                    mNTEPCLFontString = oLayout.SelectSingleNode("MaxPrice").Attributes.GetNamedItem("Font").Value
                End If

                ' Each description element for letters A–G, I, J and L–O, the RightJustified
                ' attribute of each matching quantity element, and EndOfOrder's Font are all
                ' required. ConvertStringToBoolean turns the attribute text into the justification
                ' flag.
                mBFCADescriptionPCLFontString = oLayout.SelectSingleNode("BFCADescription").Attributes.GetNamedItem("Font").Value
                mBFCARightJustify = WIC.Common.Utilities.ConvertStringToBoolean(oLayout.SelectSingleNode("BFCAQuantity").Attributes.GetNamedItem("RightJustified").Value)
                mBFCBDesriptionPCLFontString = oLayout.SelectSingleNode("BFCBDescription").Attributes.GetNamedItem("Font").Value
                mBFCBRightJustify = WIC.Common.Utilities.ConvertStringToBoolean(oLayout.SelectSingleNode("BFCBQuantity").Attributes.GetNamedItem("RightJustified").Value)
                mBFCCDesriptionPCLFontString = oLayout.SelectSingleNode("BFCCDescription").Attributes.GetNamedItem("Font").Value
                mBFCCRightJustify = WIC.Common.Utilities.ConvertStringToBoolean(oLayout.SelectSingleNode("BFCCQuantity").Attributes.GetNamedItem("RightJustified").Value)
                mBFCDDesriptionPCLFontString = oLayout.SelectSingleNode("BFCDDescription").Attributes.GetNamedItem("Font").Value
                mBFCDRightJustify = WIC.Common.Utilities.ConvertStringToBoolean(oLayout.SelectSingleNode("BFCDQuantity").Attributes.GetNamedItem("RightJustified").Value)
                mBFCEDesriptionPCLFontString = oLayout.SelectSingleNode("BFCEDescription").Attributes.GetNamedItem("Font").Value
                mBFCERightJustify = WIC.Common.Utilities.ConvertStringToBoolean(oLayout.SelectSingleNode("BFCEQuantity").Attributes.GetNamedItem("RightJustified").Value)
                mBFCFDesriptionPCLFontString = oLayout.SelectSingleNode("BFCFDescription").Attributes.GetNamedItem("Font").Value
                mBFCFRightJustify = WIC.Common.Utilities.ConvertStringToBoolean(oLayout.SelectSingleNode("BFCFQuantity").Attributes.GetNamedItem("RightJustified").Value)
                mBFCGDesriptionPCLFontString = oLayout.SelectSingleNode("BFCGDescription").Attributes.GetNamedItem("Font").Value
                mBFCGRightJustify = WIC.Common.Utilities.ConvertStringToBoolean(oLayout.SelectSingleNode("BFCGQuantity").Attributes.GetNamedItem("RightJustified").Value)
                mBFCIDesriptionPCLFontString = oLayout.SelectSingleNode("BFCIDescription").Attributes.GetNamedItem("Font").Value
                mBFCIRightJustify = WIC.Common.Utilities.ConvertStringToBoolean(oLayout.SelectSingleNode("BFCIQuantity").Attributes.GetNamedItem("RightJustified").Value)
                mBFCJDesriptionPCLFontString = oLayout.SelectSingleNode("BFCJDescription").Attributes.GetNamedItem("Font").Value
                mBFCJRightJustify = WIC.Common.Utilities.ConvertStringToBoolean(oLayout.SelectSingleNode("BFCJQuantity").Attributes.GetNamedItem("RightJustified").Value)
                mBFCLDesriptionPCLFontString = oLayout.SelectSingleNode("BFCLDescription").Attributes.GetNamedItem("Font").Value
                mBFCLRightJustify = WIC.Common.Utilities.ConvertStringToBoolean(oLayout.SelectSingleNode("BFCLQuantity").Attributes.GetNamedItem("RightJustified").Value)
                mBFCMDesriptionPCLFontString = oLayout.SelectSingleNode("BFCMDescription").Attributes.GetNamedItem("Font").Value
                mBFCMRightJustify = WIC.Common.Utilities.ConvertStringToBoolean(oLayout.SelectSingleNode("BFCMQuantity").Attributes.GetNamedItem("RightJustified").Value)
                mBFCNDesriptionPCLFontString = oLayout.SelectSingleNode("BFCNDescription").Attributes.GetNamedItem("Font").Value
                mBFCNRightJustify = WIC.Common.Utilities.ConvertStringToBoolean(oLayout.SelectSingleNode("BFCNQuantity").Attributes.GetNamedItem("RightJustified").Value)
                mBFCODesriptionPCLFontString = oLayout.SelectSingleNode("BFCODescription").Attributes.GetNamedItem("Font").Value
                mBFCORightJustify = WIC.Common.Utilities.ConvertStringToBoolean(oLayout.SelectSingleNode("BFCOQuantity").Attributes.GetNamedItem("RightJustified").Value)
                mEndOfOrderPCLFontString = oLayout.SelectSingleNode("EndOfOrder").Attributes.GetNamedItem("Font").Value

                ' With agency/clinic printing enabled, Agency is required, and AgencyServiceSite,
                ' when present, becomes the clinic position. Setting both on-us-2 positions to
                ' Nothing makes PrintCheck skip the on-us label and value, because it only prints
                ' points that differ from Nothing.
                If BusinessRules.CanPrintAgencyClinicInfoInChecks() Then
                    SetPointValue(mPosAgency, oLayout.SelectSingleNode("Agency"))
                    mAgencyPCLFontString = oLayout.SelectSingleNode("Agency").Attributes.GetNamedItem("Font").Value
                    ' To be compatible with other state which might only have Agency without AgencyServiceSite in the xml file
                    If ((oLayout.SelectSingleNode("AgencyServiceSite") Is Nothing)) = False Then  'Should not be null
                        SetPointValue(mPosClinic, oLayout.SelectSingleNode("AgencyServiceSite"))
                        mServiceSitePCLFontString = oLayout.SelectSingleNode("AgencyServiceSite").Attributes.GetNamedItem("Font").Value
                    End If
                    mPosEndOnUs2Text = Nothing
                    mPosEndOnUs2 = Nothing
                Else
                    ' Without agency/clinic printing the clinic is never printed. mPosAgency keeps
                    ' whatever the state-wide branch set, or (0,0).
                    mPosClinic = Nothing
                End If


                mVoidedCheck = New Check
                mVoidedCheck.ItemsOnCheck = New ArrayList
                With mVoidedCheck
                    If BusinessRules.IsUseStateWidePricing Then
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

                Dim item As New CheckItem
                item.Quanity = "999"
                item.Description = "VOID - NOT NEGOTIABLE"
                mVoidedCheck.ItemsOnCheck.Add(item)

                mVoidedCheck.AuxOnUs = ""
                mVoidedCheck.Transit = ""
                mVoidedCheck.OnUs = ""
            End If
        Catch ex As Exception
            ' The exception does not propagate, so the caller receives an object whose layout may
            ' be only partly loaded.
            MsgBox(ex.Message)
        End Try
        ' These run even when the file is missing or loading failed. The check-digit rule comes
        ' from the local business rules, and MICR printing is switched on here.
        IncludeCheckDigit = WIC.LocalCache.BusinessRules.IsIncludeCheckDigit()
        PrintMicr = True

    End Sub
    ''' <summary>
    ''' Copies the xPos and yPos attributes of element into pt; because pt is ByRef, the caller's
    ''' Point field itself changes. The XmlNode from SelectSingleNode is converted to XmlElement at
    ''' the call. A missing node or attribute raises NullReferenceException, and a non-integer value
    ''' raises FormatException.
    ''' </summary>
    Private Sub SetPointValue(ByRef pt As Point, ByVal element As Xml.XmlElement)
        pt.X = Integer.Parse(element.Attributes.GetNamedItem("xPos").Value)
        pt.Y = Integer.Parse(element.Attributes.GetNamedItem("yPos").Value)
    End Sub
    ''' <summary>
    ''' Returns the whole job as one string: PJL header, PCL page setup, each check in its slot,
    ''' void checks on the rest of a partial last page, and the PJL trailer. Checks flagged IsVoided
    ''' print as void. Example with ChecksPerPage 3 and four checks: checks 0–2 fill page one,
    ''' followed by a form feed; check 3 takes slot 0 of page two, and void checks fill slots 1 and
    ''' 2.
    ''' </summary>
    Public Overrides Function PrintChecks() As String
        Dim iCheck As Integer
        Dim iCol As Integer
        Dim sb As New StringBuilder

        ' 5984- Password Protection
        sb.Append(ControlChars.Esc + "%-12345X" & "@PJL LDECLARE LRESOURCE:""flash:"" LRWLOCK=""" & PrinterPassword & """" & vbLf)
        ' Esc%-12345X is the PJL universal exit language that opens the job, and the LDECLARE line
        ' before this locks the flash resource with PrinterPassword. The trailer deletes that
        ' password at the end of the job. MICRJOB and ENTER LANGUAGE = PCL are sent before any
        ' PCL.
        sb.Append("@PJL MICRJOB" + vbLf)

        sb.Append("@PJL ENTER LANGUAGE = PCL" + vbLf)
        'Start PCL
        'Start the print job (&l = page facedown output, 2 sided printing, 6=long edge, 
        'd = mirror on back side, 15 = 15 rows, F = taymouth one, no press)
        sb.Append(ControlChars.Esc + "&l2a6d1e64F")

        ' 5852- Set the Paper Source Property
        If (PaperSourceName <> String.Empty) Then
            ' PaperSourceName is inserted unchanged into the PCL paper-source command Esc&l#H. An
            ' empty name sends no paper-source command, leaving the printer's current source.
            sb.Append(ControlChars.Esc + "&l" + PaperSourceName.ToString() + "H")
        End If


        ' Sets the PCL unit of measure to 600 per inch. Every layout X and Y, CheckHeight,
        ' CheckItemOffset and CharWidthAt600Dpi are therefore in 1/600-inch units.
        sb.Append(ControlChars.Esc + "&u600D")

        ''Now start processing the request, each check element represents a page, flipping the page is automatic for PCL

        iCheck = 0
        iCol = 0

        ' iCol is the slot on the current page, running from 0 to mChecksPerPage - 1, and each
        ' slot shifts the check down by one CheckHeight.
        For mCheckCount = 0 To (Checks.Count - 1)

            'Print Overlay
            'If CheckNumber changed from CheckNumber on previous Check then create a new page, else overlay new form (&f#y0x. Y is the form ID #)
            If iCol = 0 Then
                ' At the start of each page, a positive OverlayId sends a PCL macro command with
                ' that ID before the page's checks; an OverlayId of 0 or less sends nothing.
                If OverlayId > 0 Then
                    sb.Append(ControlChars.Esc + "&f" + OverlayId.ToString + "y3X")
                End If
            End If

            Dim indexCheck As Check = CType(Checks(mCheckCount), Check)
            ' A check flagged IsVoided prints the void layout in its slot instead of its own data.
            If indexCheck.IsVoided Then
                PrintVoidCheck(iCol, sb)
            Else
                PrintCheck(iCol, CType(Checks(mCheckCount), Check), sb)
            End If

            ' After the last slot on a page, a form feed ends the page and the slot resets to 0;
            ' otherwise the next check goes into the next slot down.
            If iCol = (mChecksPerPage - 1) Then
                sb.Append(vbFormFeed)
                iCol = 0
            Else
                iCol += 1
            End If
        Next

        ' Fills the rest of a partially used last page with void checks. After an exactly full
        ' page iCol is 0, so nothing is added.
        If iCol <> 0 And iCol <= (mChecksPerPage - 1) Then
            For iCol = iCol To mChecksPerPage - 1
                PrintVoidCheck(iCol, sb)
            Next
        End If

        'End PCL
        sb.Append(ControlChars.Esc + "%-12345X@PJL LDELETEPASSWORD LRESOURCE:""flash:""" & vbLf)
        ' A final universal exit language closes the job after the password-deletion command.
        sb.Append(ControlChars.Esc + "%-12345X")

        Return sb.ToString
    End Function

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
    ''' Appends one check in slot CheckNum. Every Y is the layout Y plus CheckNum × CheckHeight, and
    ''' X is used unchanged; each field is preceded by its font string. The item rows and
    ''' end-of-order row follow, then up to three MICR lines when PrintMicr is set. Example: with
    ''' CheckHeight 2000 and StateWicId yPos 300, slot 1 prints the ID at Y 2300.
    ''' </summary>
    Private Sub PrintCheck(ByVal CheckNum As Integer, ByVal Check As Check, ByVal sb As StringBuilder)
        Dim ndx As Integer
        Dim iCheckItem As Integer
        Dim PCL_pos As New Point
        ' The offset is a Single. Adding it to an Integer layout Y and storing the sum in Point.Y
        ' converts it back to Integer.
        Dim ADJCheckHeight As Single = CheckNum * mCheckHeight

        If BusinessRules.IsUseStateWidePricing Then
            ' In the state-wide layout both names are read directly, so neither may be Nothing.
            ' When their combined length exceeds GetNameCharsMaxNumber, both names use the
            ' ParticipantName font and a fixed font is restored afterwards; otherwise each name
            ' gets its own font. For example, "MARIA" + "HERNANDEZ" is 14 characters, over a limit
            ' of 12.
            Dim nameLength As Integer = Check.ParticipantFirstName.Length + Check.ParticipantLastName.Length
            If nameLength > BusinessRules.GetNameCharsMaxNumber Then
                ' Configured font strings may contain '?(' or '? (' where a PCL command begins.
                ' The two Replace calls turn either form into the escape character followed by '('
                ' before the string is emitted, and every configured font string below gets the
                ' same rewrite.
                sb.Append(mParticipantNamePCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
                PCL_pos.Y = mPosParticipantLastName.Y + ADJCheckHeight
                PCL_pos.X = mPosParticipantLastName.X
                AppendString(PCL_pos, Check.ParticipantLastName, sb)
                PCL_pos.Y = mPosParticipantFirstName.Y + ADJCheckHeight
                PCL_pos.X = mPosParticipantFirstName.X
                AppendString(PCL_pos, Check.ParticipantFirstName, sb)
                sb.Append(ControlChars.Esc + "(s4099t0b10H")
            Else
                sb.Append(mPartLastNamePCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
                PCL_pos.Y = mPosParticipantLastName.Y + ADJCheckHeight
                PCL_pos.X = mPosParticipantLastName.X
                AppendString(PCL_pos, Check.ParticipantLastName, sb)
                sb.Append(mPartFirstNamePCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
                PCL_pos.Y = mPosParticipantFirstName.Y + ADJCheckHeight
                PCL_pos.X = mPosParticipantFirstName.X
                AppendString(PCL_pos, Check.ParticipantFirstName, sb)
            End If
            ' The agency service site is printed in the Agency font. The maximum price is printed
            ' in a fixed font selection rather than mMaxPricePCLFontString.
            sb.Append(mAgencyPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
            PCL_pos.Y = mPosAgencyServiceSite.Y + ADJCheckHeight
            PCL_pos.X = mPosAgencyServiceSite.X
            AppendString(PCL_pos, Check.AgencyServiceSite, sb)
            sb.Append(mAgencyPhonePCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
            PCL_pos.Y = mPosAgencyPhone.Y + ADJCheckHeight
            PCL_pos.X = mPosAgencyPhone.X
            AppendString(PCL_pos, Check.AgencyPhone, sb)
            sb.Append(ControlChars.Esc + "(s4099t0b10H")
            PCL_pos.Y = mPosMaxPrice.Y + ADJCheckHeight
            PCL_pos.X = mPosMaxPrice.X
            AppendString(PCL_pos, Check.MaxPrice, sb)
        Else
            ' In the non-state-wide layout, the on-us label (OnusText) and the on-us value print
            ' only when their positions are not (0,0); the agency/clinic setup in the constructor
            ' sets them to that. The EndOnus font is sent even when neither prints.
            sb.Append(mEndOnusTextPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
            If mPosEndOnUs2Text <> Nothing Then
                PCL_pos.Y = mPosEndOnUs2Text.Y + ADJCheckHeight
                PCL_pos.X = mPosEndOnUs2Text.X
                AppendString(PCL_pos, OnusText, sb)
            End If
            If mPosEndOnUs2 <> Nothing Then
                PCL_pos.Y = mPosEndOnUs2.Y + ADJCheckHeight
                PCL_pos.X = mPosEndOnUs2.X
                sb.Append(mOnusValuePCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
                AppendString(PCL_pos, Check.OnUs, sb)
            End If
            sb.Append(mParticipantNamePCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
            PCL_pos.Y = mPosParticipantName.Y + ADJCheckHeight
            PCL_pos.X = mPosParticipantName.X
            AppendString(PCL_pos, Check.ParticipantName, sb)
        End If

        'Agency/Clinic Info
        If mPosAgency <> Nothing Then
            ' Agency and clinic print only when their positions differ from (0,0). mPosAgency is
            ' set from Agency in the state-wide layout or when agency/clinic printing is on;
            ' mPosClinic is set only in the latter case.
            sb.Append(mAgencyPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
            PCL_pos.Y = mPosAgency.Y + ADJCheckHeight
            PCL_pos.X = mPosAgency.X
            AppendString(PCL_pos, Check.Agency, sb)
        End If
        If mPosClinic <> Nothing Then
            sb.Append(mServiceSitePCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
            PCL_pos.Y = mPosClinic.Y + ADJCheckHeight
            PCL_pos.X = mPosClinic.X
            AppendString(PCL_pos, Check.Clinic, sb)
        End If

        ' Fields common to both layouts follow: state WIC ID, the two dates and the check number,
        ' each preceded by its own font string.
        sb.Append(mStateWicIDPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
        PCL_pos.Y = mPosStateWicId.Y + ADJCheckHeight
        PCL_pos.X = mPosStateWicId.X
        AppendString(PCL_pos, Check.StateWicId, sb)

        sb.Append(mFDTUPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
        PCL_pos.Y = mPosFirstDateToUse.Y + ADJCheckHeight
        PCL_pos.X = mPosFirstDateToUse.X
        AppendString(PCL_pos, Check.FDTU, sb)

        sb.Append(mLDTUPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
        PCL_pos.Y = mPosLastDateToUse.Y + ADJCheckHeight
        PCL_pos.X = mPosLastDateToUse.X
        AppendString(PCL_pos, Check.LDTU, sb)

        sb.Append(mCheckNumberPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
        ' This fixed selection comes after the configured check-number font, so for the attributes
        ' it sets, it is what the check number prints in.
        sb.Append(ControlChars.Esc + "(s4099t3b8H")
        PCL_pos.Y = mPosCheckNumber.Y + ADJCheckHeight
        PCL_pos.X = mPosCheckNumber.X
        AppendString(PCL_pos, Check.CheckNumber, sb)

        ' The not-to-exceed value prints only under the IsCLN_CVBPrintNotToExceed rule, at the
        ' point the constructor took from MaxPrice or NotToExceedValue. When no NTE font string is
        ' set, the font already active stays in effect.
        If BusinessRules.IsCLN_CVBPrintNotToExceed Then
            If Not NTEPCLFontString Is Nothing Then
                sb.Append(NTEPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
            End If

            PCL_pos.Y = mPosNotToExceedValue.Y + ADJCheckHeight
            PCL_pos.X = mPosNotToExceedValue.X
            AppendString(PCL_pos, Check.NotToExceedValueFormatted, sb)
        End If

        ' Items fill rows 0, 1, 2 and so on in list order, and the end-of-order line takes the
        ' next row, so with three items it lands in row 3. Its font is appended here;
        ' PrintCheckItem, given no foodItem, adds no category font, so this font stays in force.
        For Each foodItem As CheckItemCustom In Check.ItemsOnCheck
            PrintCheckItem(CheckNum, iCheckItem, foodItem.Quanity, foodItem.Description, sb, foodItem)
            iCheckItem += 1
        Next
        sb.Append(mEndOfOrderPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
        PrintCheckItem(CheckNum, iCheckItem, "", "XXX END OF ORDER XXX", sb) ' no checkItem passed = > use the default / normal font 

        ' A fixed font is restored before the MICR lines; the MICR text itself switches fonts
        ' inside AppendMicr.
        sb.Append(ControlChars.Esc + "(s4099t0b10H")
        If PrintMicr Then
            'Print the top micr line (if it exists)
            If (Check.AuxOnUs IsNot Nothing) AndAlso (Check.AuxOnUs.Length > 0) Then
                ' The top MICR line is the aux on-us value between "O" characters, with a check
                ' digit appended when IncludeCheckDigit is set. The digit is 9 minus the value mod
                ' 9: for "123456", 123456 mod 9 = 3, so 6 is appended, giving "O1234566O". A
                ' multiple of 9 gets the digit 9, and a non-numeric value makes Convert.ToDecimal
                ' throw.
                Dim MicrLineString As New StringBuilder
                MicrLineString.Append("O")  '(130|130|130|51|0|-1|5|0|6|0|4)
                MicrLineString.Append(Check.AuxOnUs)
                If IncludeCheckDigit Then
                    ndx = Convert.ToInt32(9 - (Convert.ToDecimal(Check.AuxOnUs) Mod 9))
                    MicrLineString.Append(Convert.ToString(ndx))
                End If
                MicrLineString.Append("O")

                ' these values were calculated when a MICR font was used to print on the check; for the Pitney Bowes checks they need to be updated again using Laserfiche
                PCL_pos.Y = mPosEndAuxOnUs.Y + ADJCheckHeight
                ' Layout MICR positions mark where each line ends, so the starting X backs off
                ' (length + 1) character widths. For the 9-character "O1234566O" that is 10 × 75 =
                ' 750 units left of AuxOnUsEnd; the extra width covers the space AppendMicr writes
                ' before the value.
                PCL_pos.X = mPosEndAuxOnUs.X - ((MicrLineString.Length + 1) * CharWidthAt600Dpi)
                AppendMicr(PCL_pos, MicrLineString.ToString, sb)
            End If

            'Print the middle micr line (if it exists)
            If (Check.Transit IsNot Nothing) AndAlso (Check.Transit.Length > 0) Then
                ' The middle line is the transit value between "T" characters, right-aligned on
                ' TransitEnd in the same way; no check digit is added.
                Dim MicrLineString As New StringBuilder
                MicrLineString.Append("T")
                MicrLineString.Append(Check.Transit)
                MicrLineString.Append("T")
                PCL_pos.Y = mPosEndTransit.Y + ADJCheckHeight
                PCL_pos.X = mPosEndTransit.X - ((MicrLineString.Length + 1) * CharWidthAt600Dpi)
                AppendMicr(PCL_pos, MicrLineString.ToString, sb)
            End If

            'Print the bottom micr line (if it exists)
            If (Check.OnUs IsNot Nothing) AndAlso (Check.OnUs.Length > 0) Then
                ' The bottom line is the on-us value followed by one "O", right-aligned on
                ' OnUsEnd. Each of the three lines is skipped when its value is Nothing or empty.
                Dim MicrLineString As New StringBuilder
                MicrLineString.Append(Check.OnUs)
                MicrLineString.Append("O")
                PCL_pos.Y = mPosEndOnUs.Y + ADJCheckHeight
                PCL_pos.X = mPosEndOnUs.X - ((MicrLineString.Length + 1) * CharWidthAt600Dpi)
                AppendMicr(PCL_pos, MicrLineString.ToString, sb)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills slot CheckNum with VOID in each data field and prints seven item rows (0–6), each with
    ''' quantity "000" and a repeated VOID description. It prints no MICR lines and no end-of-order
    ''' row, and serves both checks flagged IsVoided and the padding of the last page.
    ''' </summary>
    Private Sub PrintVoidCheck(ByVal CheckNum As Integer, ByVal sb As StringBuilder)
        Dim iCheckItem As Integer
        Dim PCL_pos As New Point
        Dim ADJCheckHeight As Single = CheckNum * mCheckHeight

        ' The state-wide branch sets a font for each field, except that the maximum price reuses
        ' the agency phone font, the last one sent. In the other branch the participant name gets
        ' no font of its own, so it prints in whatever font is active at that point in the stream.
        If BusinessRules.IsUseStateWidePricing Then
            PCL_pos.Y = mPosParticipantLastName.Y + ADJCheckHeight
            PCL_pos.X = mPosParticipantLastName.X
            sb.Append(mPartLastNamePCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
            AppendString(PCL_pos, "VOID VOID VOID", sb)
            PCL_pos.Y = mPosParticipantFirstName.Y + ADJCheckHeight
            PCL_pos.X = mPosParticipantFirstName.X
            sb.Append(mPartFirstNamePCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
            AppendString(PCL_pos, "VOID VOID VOID", sb)
            PCL_pos.Y = mPosAgencyServiceSite.Y + ADJCheckHeight
            PCL_pos.X = mPosAgencyServiceSite.X
            sb.Append(mAgencyPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
            AppendString(PCL_pos, "VOID", sb)
            PCL_pos.Y = mPosAgencyPhone.Y + ADJCheckHeight
            PCL_pos.X = mPosAgencyPhone.X
            sb.Append(AgencyPhonePCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
            AppendString(PCL_pos, "VOID", sb)
            PCL_pos.Y = mPosMaxPrice.Y + ADJCheckHeight
            PCL_pos.X = mPosMaxPrice.X
            AppendString(PCL_pos, "VOID", sb)
        Else
            PCL_pos.Y = mPosParticipantName.Y + ADJCheckHeight
            PCL_pos.X = mPosParticipantName.X
            AppendString(PCL_pos, "VOID VOID VOID VOID", sb)
        End If

        PCL_pos.Y = mPosStateWicId.Y + ADJCheckHeight
        PCL_pos.X = mPosStateWicId.X
        sb.Append(mStateWicIDPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
        AppendString(PCL_pos, "VOID", sb)

        PCL_pos.Y = mPosFirstDateToUse.Y + ADJCheckHeight
        PCL_pos.X = mPosFirstDateToUse.X
        sb.Append(mFDTUPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
        AppendString(PCL_pos, "VOID", sb)

        PCL_pos.Y = mPosLastDateToUse.Y + ADJCheckHeight
        PCL_pos.X = mPosLastDateToUse.X
        sb.Append(mLDTUPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
        AppendString(PCL_pos, "VOID", sb)
        ' Here the fixed selection precedes the configured check-number font, the reverse of
        ' PrintCheck's order, so the configured string's settings win for the attributes both set.
        sb.Append(ControlChars.Esc + "(s4099t3b8H")
        PCL_pos.Y = mPosCheckNumber.Y + ADJCheckHeight
        PCL_pos.X = mPosCheckNumber.X
        sb.Append(mCheckNumberPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
        AppendString(PCL_pos, "VOID", sb)
        ' The void item rows print in this fixed font, because PrintCheckItem adds no category
        ' font when no foodItem is passed.
        sb.Append(ControlChars.Esc + "(s4099t0b10H")
        For iCheckItem = 0 To 6
            PrintCheckItem(CheckNum, iCheckItem, "000", "VOID VOID VOID VOID VOID VOID VOID VOID VOID VOID ", sb)
        Next

    End Sub

    'BaseFoodCategoryID as text field
    'CheckItem - PCL string and Description string
    Private Sub PrintCheckItem(ByVal CheckOnPage As Integer, ByVal ItemOnCheck As Integer, ByVal Qty As String, ByVal Description As String, ByVal sb As StringBuilder, Optional ByVal foodItem As CheckItem = Nothing)
        Dim PCL_pos As New Point
        ' Row Y is the first quantity Y plus slot × CheckHeight plus row × CheckItemOffset.
        ' Example: first quantity yPos 900, CheckHeight 2000, offset 60, slot 1, row 2 gives 900 +
        ' 2000 + 120 = 3020. The description uses the same offset from its own row-0 point.
        Dim ADJCheckHeight As Integer = (CheckOnPage * mCheckHeight) + (ItemOnCheck * mPosCheckItemOffset.Y)
        PCL_pos.Y = mPosCheckItemFirstQty.Y + ADJCheckHeight
        ' B315
        If Qty.Trim.Length > 2 AndAlso (Not BusinessRules.IsUseStateWidePricing()) AndAlso mIssuanceType <> 2 Then
            ' Outside the state-wide layout, and subject to the mIssuanceType test, a quantity
            ' longer than two characters after trimming starts 20 units (1/30 inch) further left.
            ' For example, "100" moves and "12" does not.
            PCL_pos.X = mPosCheckItemFirstQty.X - 20
        Else
            PCL_pos.X = mPosCheckItemFirstQty.X
        End If
        ' For a real item, the category's description font is sent before the quantity, so
        ' quantity and description both print in it. Categories without a case here, and calls
        ' without a foodItem, keep the current font. A set flag left-pads the item's quantity to
        ' two characters, e.g. "5" becomes " 5"; longer values are unchanged.
        If Not foodItem Is Nothing Then
            Select Case foodItem.BaseFoodCategoryID
                Case BaseFoodCategory.Formula
                    sb.Append(mBFCADescriptionPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
                    If mBFCARightJustify Then
                        Qty = foodItem.Quanity.PadLeft(2, CType(" ", Char))
                    End If
                Case BaseFoodCategory.Milk
                    sb.Append(mBFCBDesriptionPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
                    If mBFCBRightJustify Then
                        Qty = foodItem.Quanity.PadLeft(2, CType(" ", Char))
                    End If
                Case BaseFoodCategory.Beans
                    sb.Append(mBFCCDesriptionPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
                    If mBFCCRightJustify Then
                        Qty = foodItem.Quanity.PadLeft(2, CType(" ", Char))
                    End If
                Case BaseFoodCategory.Eggs
                    sb.Append(mBFCDDesriptionPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
                    If mBFCDRightJustify Then
                        Qty = foodItem.Quanity.PadLeft(2, CType(" ", Char))
                    End If
                Case BaseFoodCategory.Cheese
                    sb.Append(mBFCEDesriptionPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
                    If mBFCERightJustify Then
                        Qty = foodItem.Quanity.PadLeft(2, CType(" ", Char))
                    End If
                Case BaseFoodCategory.Juice
                    sb.Append(mBFCFDesriptionPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
                    If mBFCFRightJustify Then
                        Qty = foodItem.Quanity.PadLeft(2, CType(" ", Char))
                    End If
                Case BaseFoodCategory.Cereal
                    sb.Append(mBFCGDesriptionPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
                    If mBFCGRightJustify Then
                        Qty = foodItem.Quanity.PadLeft(2, CType(" ", Char))
                    End If

                Case BaseFoodCategory.InfantCereal
                    sb.Append(mBFCIDesriptionPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
                    If mBFCIRightJustify Then
                        Qty = foodItem.Quanity.PadLeft(2, CType(" ", Char))
                    End If

                Case BaseFoodCategory.Fish
                    sb.Append(mBFCJDesriptionPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
                    If mBFCJRightJustify Then
                        Qty = foodItem.Quanity.PadLeft(2, CType(" ", Char))
                    End If

                Case BaseFoodCategory.CashValue
                    sb.Append(mBFCLDesriptionPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
                    If mBFCLRightJustify Then
                        Qty = foodItem.Quanity.PadLeft(2, CType(" ", Char))
                    End If
                Case BaseFoodCategory.InfantFruitAndVeg
                    sb.Append(mBFCMDesriptionPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
                    If mBFCMRightJustify Then
                        Qty = foodItem.Quanity.PadLeft(2, CType(" ", Char))
                    End If
                Case BaseFoodCategory.WholeGrains
                    sb.Append(mBFCNDesriptionPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
                    If mBFCNRightJustify Then
                        Qty = foodItem.Quanity.PadLeft(2, CType(" ", Char))
                    End If
                Case BaseFoodCategory.InfantMeat
                    sb.Append(mBFCODesriptionPCLFontString.Replace("? (", ControlChars.Esc & "(").Replace("?(", ControlChars.Esc & "("))
                    If mBFCORightJustify Then
                        Qty = foodItem.Quanity.PadLeft(2, CType(" ", Char))
                    End If
            End Select
        End If

        ' The quantity prints at its row point and the description in the description column of
        ' the same row; AppendString puts a space before each.
        AppendString(PCL_pos, Qty, sb)
        PCL_pos.Y = mPosCheckItemFirstDescription.Y + ADJCheckHeight
        PCL_pos.X = mPosCheckItemFirstDescription.X
        AppendString(PCL_pos, Description, sb)
    End Sub

    ''' <summary>
    ''' Positions the cursor and selects the font with ID 30802. It sets the horizontal motion index
    ''' to 15/120 inch, which is 1/8 inch or 75 units at 600 per inch and matches CharWidthAt600Dpi.
    ''' It then writes a space and the value, and Esc(3@ switches back to the default font.
    ''' </summary>
    Private Sub AppendMicr(ByVal position As Point, ByVal value As String, ByVal sb As StringBuilder)
        sb.Append(ControlChars.Esc + "*p" + position.X.ToString + "x" + position.Y.ToString + "Y" + ControlChars.Esc + "(30802X" + ControlChars.Esc + "&k15H " + value + ControlChars.Esc + "(3@")
    End Sub

    ''' <summary>
    ''' Moves the cursor with Esc*p#x#Y in the current 600-per-inch units, then writes a space
    ''' followed by value, so the text begins one character width right of the point. With
    ''' reduceFontSize True, a fixed pitch-16 font selection is placed just before the value.
    ''' </summary>
    Private Sub AppendString(ByVal position As Point, ByVal value As String, ByVal sb As StringBuilder, Optional ByVal reduceFontSize As Boolean = False)
        If reduceFontSize = False Then
            sb.Append(ControlChars.Esc + "*p" + position.X.ToString + "x" + position.Y.ToString + "Y" + " " + value)
        Else
            value = ControlChars.Esc + "(s4099t0b16H" + value
            sb.Append(ControlChars.Esc + "*p" + position.X.ToString + "x" + position.Y.ToString + "Y" + " " + value)
        End If
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Print functions after here are used to provide a Print Preview option
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Protected Overrides Sub OnBeginPrint(ByVal e As System.Drawing.Printing.PrintEventArgs)
        ' Fallback preview font, used until a layout element supplies both a FontFamily and a
        ' FontSize; OnEndPrint disposes it.
        mPrintPreviewFont = New Font("Courier New", 10)
    End Sub

    ''' <summary>
    ''' Called once per preview page. The Static currentCheck keeps the next check index between
    ''' calls on this instance, and each call draws up to ChecksPerPage checks and sets
    ''' HasMorePages. Example with five checks at two per page: the calls draw checks 0–1, 2–3, then
    ''' 4, and the third call sets HasMorePages False and resets currentCheck to 0 for the next run.
    ''' </summary>
    Protected Overrides Sub OnPrintPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Static currentCheck As Integer
        CallBasePrint(e)
        ' 6423 - Avoid adding a page in the end 
        Dim iCheck As Integer = 0
        Dim iCol As Integer = 0

        ' Drawing is in points. AppendString multiplies the 600-per-inch coordinates by 0.12,
        ' since 600 × 0.12 = 72 points per inch.
        e.Graphics.PageUnit = Drawing.GraphicsUnit.Point

        For mCheckCount = currentCheck To (Checks.Count - 1)
            currentCheck = mCheckCount
            PrintCheck(iCol, CType(Checks(mCheckCount), Check), e)
            ' 5852- Now an extra blank page is printed if the check does not land up at the last sheel
            If iCol = (ChecksPerPage - 1) Then
                iCol = 0
                currentCheck += 1
                If currentCheck <= (Checks.Count - 1) Then
                    e.HasMorePages = True
                    Return
                Else
                    e.HasMorePages = False
                    currentCheck = 0
                    Return
                End If
            Else
                iCol += 1
            End If

        Next
        ' Reached when the checks run out mid-page: no further page is requested, and the counter
        ' resets for the next preview.
        e.HasMorePages = False
        currentCheck = 0

    End Sub

    ''' <summary>
    ''' Disposes the preview font and clears the field, so the next OnBeginPrint starts again from
    ''' the fallback font.
    ''' </summary>
    Protected Overrides Sub OnEndPrint(ByVal e As System.Drawing.Printing.PrintEventArgs)
        If mPrintPreviewFont IsNot Nothing Then
            mPrintPreviewFont.Dispose()
            mPrintPreviewFont = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Preview counterpart of the PCL PrintCheck, using the same slot offset and positions. Each
    ''' field names the layout element whose FontFamily and FontSize AppendString loads. It draws no
    ''' MICR lines and no on-us text, and it draws the not-to-exceed value and agency/clinic after
    ''' the items.
    ''' </summary>
    Private Sub PrintCheck(ByVal CheckNum As Integer, ByVal Check As Check, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim iCheckItem As Integer
        Dim PCL_pos As New Point
        Dim ADJCheckHeight As Single = CheckNum * mCheckHeight

        If BusinessRules.IsUseStateWidePricing Then
            PCL_pos.Y = mPosParticipantLastName.Y + ADJCheckHeight
            PCL_pos.X = mPosParticipantLastName.X
            AppendString(PCL_pos, Check.ParticipantLastName, e, "ParticipantLastName", "")
            PCL_pos.Y = mPosParticipantFirstName.Y + ADJCheckHeight
            PCL_pos.X = mPosParticipantFirstName.X
            AppendString(PCL_pos, Check.ParticipantFirstName, e, "ParticipantFirstName", "")
            PCL_pos.Y = mPosAgencyServiceSite.Y + ADJCheckHeight
            PCL_pos.X = mPosAgencyServiceSite.X
            ' The service site is drawn in the Agency element's font, the same element the
            ' constructor took its position from in this layout.
            AppendString(PCL_pos, Check.AgencyServiceSite, e, "Agency", "")
            PCL_pos.Y = mPosAgencyPhone.Y + ADJCheckHeight
            PCL_pos.X = mPosAgencyPhone.X
            AppendString(PCL_pos, Check.AgencyPhone, e, "AgencyPhone", "")
            PCL_pos.Y = mPosMaxPrice.Y + ADJCheckHeight
            PCL_pos.X = mPosMaxPrice.X
            AppendString(PCL_pos, Check.MaxPrice, e, "MaxPrice", "")

        Else
            PCL_pos.Y = mPosParticipantName.Y + ADJCheckHeight
            PCL_pos.X = mPosParticipantName.X
            AppendString(PCL_pos, Check.ParticipantName, e, "ParticipantName", "")
        End If


        PCL_pos.Y = mPosStateWicId.Y + ADJCheckHeight
        PCL_pos.X = mPosStateWicId.X
        AppendString(PCL_pos, Check.StateWicId, e, "StateWicId", "")

        PCL_pos.Y = mPosFirstDateToUse.Y + ADJCheckHeight
        PCL_pos.X = mPosFirstDateToUse.X
        AppendString(PCL_pos, Check.FDTU, e, "FirstDateToUse", "")

        PCL_pos.Y = mPosLastDateToUse.Y + ADJCheckHeight
        PCL_pos.X = mPosLastDateToUse.X
        AppendString(PCL_pos, Check.LDTU, e, "LastDateToUse", "")

        ' Set flags pad quantities to three characters here, against two in the PCL path; for
        ' example, "5" becomes "  5". The padded value is written back to the item, so it remains
        ' on the Check's items after the preview.
        For Each foodItem As CheckItem In Check.ItemsOnCheck
            Select Case foodItem.BaseFoodCategoryID
                Case BaseFoodCategory.Formula
                    If mBFCARightJustify Then
                        foodItem.Quanity = foodItem.Quanity.PadLeft(3, CType(" ", Char))
                    End If
                Case BaseFoodCategory.Milk
                    If mBFCBRightJustify Then
                        foodItem.Quanity = foodItem.Quanity.PadLeft(3, CType(" ", Char))
                    End If
                Case BaseFoodCategory.Beans
                    If mBFCCRightJustify Then
                        foodItem.Quanity = foodItem.Quanity.PadLeft(3, CType(" ", Char))
                    End If
                Case BaseFoodCategory.Eggs
                    If mBFCDRightJustify Then
                        foodItem.Quanity = foodItem.Quanity.PadLeft(3, CType(" ", Char))
                    End If
                Case BaseFoodCategory.Cheese
                    If mBFCERightJustify Then
                        foodItem.Quanity = foodItem.Quanity.PadLeft(3, CType(" ", Char))
                    End If
                Case BaseFoodCategory.Juice
                    If mBFCFRightJustify Then
                        foodItem.Quanity = foodItem.Quanity.PadLeft(3, CType(" ", Char))
                    End If
                Case BaseFoodCategory.Cereal
                    If mBFCGRightJustify Then
                        foodItem.Quanity = foodItem.Quanity.PadLeft(3, CType(" ", Char))
                    End If
                Case BaseFoodCategory.InfantCereal
                    If mBFCIRightJustify Then
                        foodItem.Quanity = foodItem.Quanity.PadLeft(3, CType(" ", Char))
                    End If
                Case BaseFoodCategory.InfantJuice
                    If mBFCJRightJustify Then
                        foodItem.Quanity = foodItem.Quanity.PadLeft(3, CType(" ", Char))
                    End If
                Case BaseFoodCategory.CashValue
                    If mBFCLRightJustify Then
                        foodItem.Quanity = foodItem.Quanity.PadLeft(3, CType(" ", Char))
                    End If
                Case BaseFoodCategory.InfantFruitAndVeg
                    If mBFCMRightJustify Then
                        foodItem.Quanity = foodItem.Quanity.PadLeft(3, CType(" ", Char))
                    End If
                Case BaseFoodCategory.WholeGrains
                    If mBFCNRightJustify Then
                        foodItem.Quanity = foodItem.Quanity.PadLeft(3, CType(" ", Char))
                    End If
                Case BaseFoodCategory.InfantMeat
                    If mBFCORightJustify Then
                        foodItem.Quanity = foodItem.Quanity.PadLeft(3, CType(" ", Char))
                    End If
            End Select
            ' The item's BaseFoodCategoryID is passed as the category so AppendString loads that
            ' category's description font. The end-of-order row passes "EndOfOrder" to use that
            ' element instead.
            PrintCheckItem(CheckNum, iCheckItem, foodItem.Quanity, foodItem.Description, e, foodItem.BaseFoodCategoryID)
            iCheckItem += 1
        Next
        PrintCheckItem(CheckNum, iCheckItem, "", "XXX END OF ORDER XXX", e, "EndOfOrder")


        If BusinessRules.IsCLN_CVBPrintNotToExceed Then
            PCL_pos.Y = mPosNotToExceedValue.Y + ADJCheckHeight
            PCL_pos.X = mPosNotToExceedValue.X
            AppendString(PCL_pos, Check.NotToExceedValueFormatted, e, "NotToExceedValue", "")
        End If

        'Agency/Clinic Info
        If mPosAgency <> Nothing Then
            PCL_pos.Y = mPosAgency.Y + ADJCheckHeight
            PCL_pos.X = mPosAgency.X
            AppendString(PCL_pos, Check.Agency, e, "Agency", "")
        End If
        If mPosClinic <> Nothing Then
            PCL_pos.Y = mPosClinic.Y + ADJCheckHeight
            PCL_pos.X = mPosClinic.X
            AppendString(PCL_pos, Check.Clinic, e, "AgencyServiceSite", "")
        End If
    End Sub

    ''' <summary>
    ''' Same row arithmetic as the PCL version, but without the 20-unit shift for long quantities.
    ''' Quantity and description are both drawn in the category's description font.
    ''' </summary>
    Private Sub PrintCheckItem(ByVal CheckOnPage As Integer, ByVal ItemOnCheck As Integer, ByVal Qty As String, ByVal Description As String, ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal BaseFoodCategoryId As String)
        Dim PCL_pos As New Point
        Dim ADJCheckHeight As Integer = (CheckOnPage * mCheckHeight) + (ItemOnCheck * mPosCheckItemOffset.Y)
        PCL_pos.Y = mPosCheckItemFirstQty.Y + ADJCheckHeight
        PCL_pos.X = mPosCheckItemFirstQty.X
        AppendString(PCL_pos, Qty, e, "CheckItem", BaseFoodCategoryId)

        PCL_pos.Y = mPosCheckItemFirstDescription.Y + ADJCheckHeight
        PCL_pos.X = mPosCheckItemFirstDescription.X
        AppendString(PCL_pos, Description, e, "CheckItem", BaseFoodCategoryId)

    End Sub

    ''' <summary>
    ''' Loads a font for each string. With an empty category it reads the element named
    ''' propertyName; otherwise it reads BFC{ID}Description (e.g. "B" gives BFCBDescription) or
    ''' EndOfOrder. The font changes only when FontFamily and FontSize are both non-blank, otherwise
    ''' the previous one is kept, and a missing element or attribute throws. FontSize goes through
    ''' CInt, so "10.5" becomes 10.
    ''' </summary>
    Private Sub AppendString(ByVal position As Point, ByVal value As String, ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal propertyName As String, ByVal BaseFoodCategoryId As String)
        Dim fontName As String
        Dim fontSize As String

        If BaseFoodCategoryId.Trim.Length = 0 Then
            fontName = oLayout.SelectSingleNode(propertyName).Attributes.GetNamedItem("FontFamily").Value
            fontSize = oLayout.SelectSingleNode(propertyName).Attributes.GetNamedItem("FontSize").Value
            If fontName.Trim.Length > 0 And fontSize.Trim.Length > 0 Then
                ' The previous font is disposed before each replacement, so switching fonts does
                ' not leave earlier Font objects undisposed.
                If mPrintPreviewFont IsNot Nothing Then mPrintPreviewFont.Dispose()
                mPrintPreviewFont = New Font(fontName, CInt(fontSize))
            End If
        Else
            Dim propName As String
            If BaseFoodCategoryId = "EndOfOrder" Then
                propName = "EndOfOrder"
            Else
                propName = "BFC" + BaseFoodCategoryId + "Description"
            End If

            fontName = oLayout.SelectSingleNode(propName).Attributes.GetNamedItem("FontFamily").Value
            fontSize = oLayout.SelectSingleNode(propName).Attributes.GetNamedItem("FontSize").Value
            If fontName.Trim.Length > 0 And fontSize.Trim.Length > 0 Then
                If mPrintPreviewFont IsNot Nothing Then mPrintPreviewFont.Dispose()
                mPrintPreviewFont = New Font(fontName, CInt(fontSize))
            End If
        End If

        ' Converts 600-per-inch coordinates to points; for example, X 1200 (two inches) is drawn
        ' at 144 points.
        e.Graphics.DrawString(value, mPrintPreviewFont, Brushes.Black, position.X * 0.12, position.Y * 0.12)
    End Sub


End Class
