' Shows one household's ID, address, city and formatted telephone, and lets the user replace that
' household with one found or newly created through child dialogs. The caller sets Household and
' StateWicId before showing the form. Load then calls Initialize, which fills the labels from
' mHousehold. Find and Create swap in the household returned by their dialog, record that a change
' happened and whether the household is new, and call Initialize again to refresh the labels.
' Close returns OK only after such a swap, so the caller knows to read Household and
' CreatedNewHousehold back.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Utilities
Imports WIC.Participant

Public Class frmChangeHouseholdID
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    '********************************************************************************
    ' Form level variable declarations
    '********************************************************************************

    Private mHousehold As Household
    ''' <summary>
    ''' Handed to each child dialog so that every search, creation and history view works on the
    ''' same participant.
    ''' </summary>
    Private mStateWicId As String
    ''' <summary>
    ''' Becomes true only after a find or create dialog returns OK, and btnClose_Click turns it into
    ''' this form's DialogResult.
    ''' </summary>
    Private mHouseholdIdChanged As Boolean = False
    ''' <summary>
    ''' Holds the text "True" or "False" written by CStr, and the CreatedNewHousehold property
    ''' converts it back with CBool. It reads "False" until a find or create sets it.
    ''' </summary>
    Private mCreatedNewHousehold As String = CStr(False)
    Const FormTitle As String = "Change Household ID"

#Region "Constructor, Properties, Methods, and Event Procedures"

    '********************************************************************************
    ' Constructor for frmChangeHouseholdID class
    '********************************************************************************
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    '********************************************************************************
    ' Household property
    '********************************************************************************
    Public Property Household() As Household
        Get
            Return mHousehold
        End Get
        Set(ByVal Value As Household)
            mHousehold = Value
        End Set
    End Property

    '********************************************************************************
    ' StateWicId property
    '********************************************************************************
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    '********************************************************************************
    ' CreatedNewHousehold property
    '********************************************************************************
    Public Property CreatedNewHousehold() As Boolean
        Get
            Return CBool(mCreatedNewHousehold)
        End Get
        Set(ByVal Value As Boolean)
            mCreatedNewHousehold = CStr(Value)
        End Set
    End Property

    '********************************************************************************
    ' Initialize method
    '********************************************************************************
    Private Sub Initialize()

        Dim lrd As New LocalCache.LocalReferenceData

        ' Create a filters collection
        Dim flts As Filters = New Filters

        Dim legalMunicipalities As LegalMunicipalities = New LegalMunicipalities
        Dim filteredLegalMunicipalities As LegalMunicipalities

        ' Loads every legal municipality from the local cache. This runs before the Try, so an
        ' exception here leaves Initialize without reaching the Finally.
        lrd.GetData(LocalCache.LocalReferenceData.TableEnum.LegalMunicipality, Utilities.Mapping.LegalMunicipalityMapping.GetMappings, legalMunicipalities, Nothing, False)
        Try
            ' Reads the Household property, which is mHousehold. If the caller never set it, the
            ' first member access fails, and the calling handler reports the exception through
            ' HandleException.
            With Household

                lblHouseholdIdVal.Text = .HouseholdId
                lblAddressVal.Text = .Address

                ' Keeps only municipalities in the household's county, so the id match below can
                ' only pick a city from that county.
                flts.Add(New Filter("CountyCode", OperatorType.Equal, .CountyCode), ComparerType.And)

                filteredLegalMunicipalities = DirectCast(legalMunicipalities.Search(flts), LegalMunicipalities)

                ' Uses the first municipality whose id equals the household's code. If none
                ' matches, lblCityVal keeps whatever text it already had.
                For i As Integer = 0 To filteredLegalMunicipalities.Count - 1
                    If filteredLegalMunicipalities(i).LegalMunicipalityId = .LegalMunicipalityCode Then
                        lblCityVal.Text = filteredLegalMunicipalities(i).Name
                        Exit For
                    End If
                Next

                ' Cleared first, so a household without a telephone does not keep showing the
                ' number of the household displayed before a find or create.
                lblTelephone1Val.Text = String.Empty
                If .Telephone1 <> String.Empty Then
                    Dim telephone As String = .Telephone1

                    ' Inserts hyphens only into numbers that have none. For example, "5551234567"
                    ' becomes "555-123-4567" and "12345" becomes "123-45-2345", while any value
                    ' that already contains a hyphen is shown unchanged.
                    If InStr(telephone, "-") = 0 Then
                        telephone = String.Format("{0}-{1}-{2}", Strings.Left(telephone, 3), Mid(telephone, 4, 3), Strings.Right(telephone, 4))
                    End If
                    lblTelephone1Val.Text = telephone
                End If
            End With
        Catch ex As Exception
            ' Passes the failure to whichever handler called Initialize, and that handler shows it
            ' and restores the cursor.
            Throw ex
        Finally
            filteredLegalMunicipalities = Nothing
        End Try
    End Sub

    '********************************************************************************
    ' frmChangeHouseholdID Load Event
    '********************************************************************************
    Private Sub frmChangeHouseholdID_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        ' Points help at a file one folder above the application's base directory.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
        Dim resMgr As WIC.Common.ResourceManager = New WIC.Common.ResourceManager()
        Try
            Me.Icon = resMgr.GetIcon(4003D)
            Me.Text = FormTitle
            ' Runs inside the Try, so a missing household or a data error is reported and the
            ' cursor is still reset in Finally.
            Initialize()

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            resMgr = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    '********************************************************************************
    ' btnFind_Click
    '     Opens frmHouseholdFind and allows user to find list of existing households
    '********************************************************************************
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim frmFind As frmHouseholdFind = New frmHouseholdFind()

            frmFind.StateWicId = Me.StateWicId

            ' Only OK commits the change. Any other result leaves the household and both flags
            ' untouched.
            If frmFind.ShowDialog = DialogResult.OK Then

                mHouseholdIdChanged = True
                ' Reset so that the last successful dialog decides the value. A create followed by
                ' a find reports CreatedNewHousehold as False.
                mCreatedNewHousehold = CStr(False)

                ' Must be assigned before Initialize, because Initialize reads the new household
                ' through the Household property.
                mHousehold = frmFind.Household
                Initialize()

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    '********************************************************************************
    ' btnCreate_Click
    '     Opens frmHouseholdNew which has features to create a new household
    '********************************************************************************
    Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim frmNew As frmHouseholdNew = New frmHouseholdNew()

            frmNew.StateWicId = Me.StateWicId

            If frmNew.ShowDialog = DialogResult.OK Then

                mHouseholdIdChanged = True
                ' A find after this create resets the flag to False, while a cancelled find leaves
                ' it True.
                mCreatedNewHousehold = CStr(True)

                mHousehold = frmNew.Household
                Initialize()

            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    '********************************************************************************
    ' btnView_Click
    '     Opens frmHouseholdViewChangeHistory and allows user to view household
    '     change history
    '********************************************************************************
    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim frmView As frmHouseholdViewChangeHistory = New frmHouseholdViewChangeHistory()

            With frmView
                .StateWicId = Me.StateWicId
                ' Shown modally. A form shown with ShowDialog is not disposed when it closes, so
                ' the next line releases it explicitly.
                .ShowDialog()
                .Dispose()
            End With

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    '********************************************************************************
    ' btnClose_Click
    '********************************************************************************
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Assigning DialogResult closes this modal form. OK tells the caller a different household
        ' was chosen. Cancel covers every other case, including when only the history view was
        ' opened.
        If mHouseholdIdChanged Then
            Me.DialogResult = DialogResult.OK
        Else
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

#End Region

End Class
