' Holds the state of a participant list window built on the BPDS form base class. It declares grid
' columns and menu items as WithEvents fields, so event handlers can attach to them through
' Handles clauses. It also keeps a group of Boolean flags, one per kind of search, and the string
' criteria such a search would use. Alongside these sit the current and previous result
' collections, sort settings, and fixed text constants.
Imports WIC.Windows
Imports WIC.Participant
Imports WIC.FoodInstruments
Imports WIC.Shared
Imports ParticipantList.TypeConversion
Imports WIC.Windows.Common
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Security
Imports WIC.Windows.Common.Constants
Imports WIC.Security
Imports WIC.Utilities
Imports WIC.Inventory
Imports WIC.Windows.Calendar

Partial Public Class frmParticipantList
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' By Windows Forms designer convention, this container holds non-visual components so they can
    ''' be disposed along with the form; it stays Nothing until something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' The Value and Text labels form a pair, one for the caption and one for the shown
    ''' midcertification due value.
    ''' </summary>
    Friend WithEvents lblMidcertificationDueValue As System.Windows.Forms.Label
    Friend WithEvents lblMidcertificationDueText As System.Windows.Forms.Label
    Friend WithEvents miPotentialDuplicateParticipants As System.Windows.Forms.MenuItem
    Friend WithEvents miAcquireMissingExternalIDs As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The generically numbered columns and the named col* columns below are all separate fields.
    ''' Renaming any of them breaks every Handles clause or reference that uses the old name.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colONPREMISESDTTM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAppointmentID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAppointmentTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAppointmentType As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' colKept is the only named column declared as a check box column, so its cell values are
    ''' checked states rather than text.
    ''' </summary>
    Friend WithEvents colKept As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colExternalID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColSSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSTATEWICID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colHOUSEHOLDID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLASTNAME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFIRSTNAME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMIDDLEINITIAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDATEOFBIRTH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWICSTATUS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGENDER As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colResource As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAGENCYID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSERVICESITEID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAUTHREPLASTNAME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAUTHREPFIRSTNAME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAUTHREPMIDDLEINITIAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDuplicateOf As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents miBatchIssueResolution As System.Windows.Forms.MenuItem
    Friend WithEvents miBatchIssueHistory As System.Windows.Forms.MenuItem
    Friend WithEvents miBatchIssueManagement As System.Windows.Forms.MenuItem
    Friend WithEvents miViewServiceSiteRedemptions As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' A single item is kept apart from the full result collection. Code can therefore refer to one
    ''' chosen participant without indexing into mParticipantListItems.
    ''' </summary>
    Private mParticipantListItem As WIC.Participant.ParticipantListItem
    Private mParticipantListItems As WIC.Participant.ParticipantListItems
    ''' <summary>
    ''' Sorting is described by a direction from the BPDS data access library plus a column given
    ''' only by its name as a string. A misspelled column name is therefore not caught at compile
    ''' time.
    ''' </summary>
    Private mSortDirection As DRALENIA.BPDS.DataAccess.SortDirection
    Private mSortColumn As String
    Private mResourceManager As WIC.Common.ResourceManager
    ''' <summary>
    ''' Each search kind has its own Boolean flag. Nothing in these declarations stops several flags
    ''' from being True at once, so any code that reads them decides which one wins.
    ''' </summary>
    Private mOnsiteSearch As Boolean
    Private mLocalSearch As Boolean
    Private mAgencySearch As Boolean
    Private mStatewideSearch As Boolean
    Private mAppointmentsForTodaySearch As Boolean
    Private mExternalDataSearch As Boolean
    Private mStateWicIdSearch As Boolean
    Private mDemoGraphicsSearch As Boolean
    Private mPanSearch As Boolean
    Private mHouseholdIdSearch As Boolean
    Private mStateWicId As String
    Private mHouseholdId As String
    Private mLastName As String
    Private mPAN As String
    Private mFirstName As String
    Private mMiddleInitial As String
    ''' <summary>
    ''' The date of birth is stored as a String, like the other criteria, so its format is not
    ''' checked by the type.
    ''' </summary>
    Private mDateOfBirth As String
    Private mSocialSecurityNumber As String
    Private mAgencyId As String
    ''' <summary>
    ''' mAgencySelected is a separate flag from mAgencyId, so an agency ID string can be present
    ''' while this flag is False.
    ''' </summary>
    Private mAgencySelected As Boolean
    ''' <summary>
    ''' A second collection of the same type as mParticipantListItems allows one earlier result set
    ''' to be held alongside the current one.
    ''' </summary>
    Private mPreviousParticipantListItems As WIC.Participant.ParticipantListItems
    Private mAuthRepLastName As String
    Private mAuthRepFirstName As String
    Private mAuthRepMiddleInitial As String
    Private mSettings As WIC.Common.SessionSettings
    ''' <summary>
    ''' ArrayList stores elements as Object, so every read of an appointment detail needs a cast to
    ''' its real type.
    ''' </summary>
    Private mAppointmentDetailArray As System.Collections.ArrayList
    Private mServiceSite As WIC.Utilities.ServiceSite

    Private Const NotApplicable As String = "N/A"
    ''' <summary>
    ''' The ampersand marks D as the access key in Windows Forms text. Both captions keep the same
    ''' key, so toggling between them does not move the shortcut.
    ''' </summary>
    Private Const ShowDetails As String = "Show &Details"
    Private Const HideDetails As String = "Hide &Details"
    ''' <summary>
    ''' All three exit captions hold the same text, "Exit", even though they are separate constants.
    ''' </summary>
    Private Const ExitClinicApplication As String = "Exit"
    Private Const ExitCASApplication As String = "Exit"
    Private Const ExitStateOfficeApplication As String = "Exit"
    Private Const TableMappingName As String = "ParticipantListItems"
    Private Const InitialWindowTitle As String = "Participant List"
    ''' <summary>
    ''' Together these describe a width of 8 characters filled with "0". For example, 12345 padded
    ''' on the left to this width reads 00012345.
    ''' </summary>
    Private Const StateWicIdTotalwidth As Integer = 8
    Private Const StateWicIdPaddingChar As String = "0"
    ''' <summary>
    ''' Each message ends with a period, and the lowercase "update" one reads as the tail of a
    ''' sentence. Text built around them should add neither a period nor a capital.
    ''' </summary>
    Private Const ViewWaitingListPermissionMessage As String = "View Waiting List."
    Private Const ClearOnSitePermissionMessage As String = "Clear On-site List."
    Private Const RecordReplacementMessage As String = "update breastpump information."
    Private Const BuildMasterCalendar As String = "Build Master Calendar."
    ''' <summary>
    ''' DataGridView row indices start at 0, so -1 can never match a real row and can stand for "no
    ''' row selected".
    ''' </summary>
    Private Const CurrentRowSelectedNoRow As Integer = -1

    ''' <summary>
    ''' Both batch issue form fields start as Nothing until something assigns them.
    ''' </summary>
    Private mBatchIssueResolutionForm As frmBatchIssueResolution
    Private mBatchHistoryForm As frmBatchIssueHistory

End Class
