''' <summary>
''' A common set of options for report invokers that want to do different things based on
''' a data structure.
''' </summary>
Public Class ReportInvokerInterfaceStyleBase
    ''' <summary>
    ''' Backing field for ShowGranteeDropDown. It holds the result of the setter's check rather than
    ''' the raw value assigned, and it starts as False.
    ''' </summary>
    Private mShowGranteeDropDown As Boolean

    ' report style options
    Public Property DisableDisplayOnScreen As Boolean
    Public Property DisableReportTypeDetail As Boolean
    Public Property DisableReportTypeSummary As Boolean
    Public Property DisableSaveAsExcel As Boolean
    Public Property DisableSaveAsPDF As Boolean
    Public Property DisableSendToPrinter As Boolean
    ''' <summary>
    ''' This is Nothing until it is assigned, so readers have to handle a missing array as well as
    ''' an empty one.
    ''' </summary>
    Public Property GenericRadioButtons As String()

    ''' <summary>
    ''' MaxDate and MinDate both start at DateTime.MinValue until assigned, and the class stores
    ''' each one as given without comparing them.
    ''' </summary>
    Public Property MaxDate As DateTime
    Public Property MinDate As DateTime


    ''' <summary>
    ''' Every Show, Disable, Exclude and Use flag here is an auto-property that starts as False.
    ''' </summary>
    Public Property ShowAgencyDropDown As Boolean
    Public Property ShowClinicDropDown As Boolean
    Public Property ShowClinicListBox As Boolean
    Public Property ShowDateRange As Boolean
    Public Property ShowFoodCenterListBox As Boolean
    Public Property ShowGranteeDropDown() As Boolean
        Get
            Return Me.mShowGranteeDropDown
        End Get
        Set(ByVal value As Boolean)
            ' AndAlso short-circuits, so assigning False stores False without consulting the
            ' business rule. Assigning True stores True only if GetIncludeGranteesEnabled returns
            ' True at that moment. For example, setting True while the rule returns False makes
            ' the getter return False. The rule is read only on set, so a later change in it has
            ' no effect until the property is assigned again.
            Me.mShowGranteeDropDown = value AndAlso WIC.LocalCache.BusinessRules.GetIncludeGranteesEnabled()
        End Set
    End Property
    Public Property ShowIncludeMidCertifications As Boolean
    Public Property ShowMonthYear As Boolean
    Public Property ShowProgressDialog As Boolean
    Public Property ShowReportBy As Boolean
    Public Property ShowReportByAll As Boolean
    Public Property ShowReportByState As Boolean
    Public Property ShowReportByAgency As Boolean
    Public Property ShowReportDestination As Boolean
    Public Property ShowReportDestinationWithExcel As Boolean
    Public Property ShowReportDestinationWithSpreadSheet As Boolean
    Public Property ShowSummaryDetail As Boolean
    Public Property ShowDetailSummary As Boolean
    Public Property ShowWicCategoryListBox As Boolean
    Public Property DisableIncludeAllMidCertifications As Boolean
    Public Property DisableIncludeCompletedMidCertifications As Boolean
    Public Property DisableIncludeDueMidCertifications As Boolean
    Public Property DisableIncludeMissedMidCertifications As Boolean
    Public Property ShowDateRange2 As Boolean
    Public Property ShowParticipantSelection1 As Boolean

    Public Property ExcludeBreastfeeding As Boolean
    Public Property ExcludeNonbreastfeeding As Boolean
    Public Property ExcludeInfants As Boolean
    Public Property ExcludePregnant As Boolean
    Public Property ExcludeChildren As Boolean

    Public Property UseCurrentAgency As Boolean

    Public Property ShowMonthRange As Boolean

    ''' <summary>
    ''' The twelve month flags are independent of each other, and the class imposes no relation
    ''' between them and ShowMonthRange.
    ''' </summary>
    Public Property ExcludeJAN As Boolean
    Public Property ExcludeFEB As Boolean
    Public Property ExcludeMAR As Boolean
    Public Property ExcludeAPR As Boolean
    Public Property ExcludeMAY As Boolean
    Public Property ExcludeJUN As Boolean
    Public Property ExcludeJUL As Boolean
    Public Property ExcludeAUG As Boolean
    Public Property ExcludeSEP As Boolean
    Public Property ExcludeOCT As Boolean
    Public Property ExcludeNOV As Boolean
    Public Property ExcludeDEC As Boolean
    Public Property ShowWicCategoryRadioButtons As Boolean
    Public Property ExcludeWomen As Boolean

    Public Property ShowSelectionCriteria As Boolean
    Public Property ShowInfantSelectionCriteria As Boolean


    ''' <summary>
    ''' The four selection-criteria Disable flags are separate from ShowSelectionCriteria, and
    ''' setting one does not change the others.
    ''' </summary>
    Public Property DisableSelectionCriteriaEnrolledTo As Boolean
    Public Property DisableSelectionCriteriaParticipatingTo As Boolean
    Public Property DisableSelectionCriteriaEnrolled As Boolean
    Public Property DisableSelectionCriteriaParticipating As Boolean

    Public Property ShowReportDestinationWithRawData As Boolean


End Class
