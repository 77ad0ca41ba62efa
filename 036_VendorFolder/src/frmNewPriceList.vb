' A dialog that collects the date, staff member and reuse-previous-prices choice for a new vendor
' price list. On load it puts the current date in the date box and binds the staff combo to active
' user profiles, which it gets as XML from the security service. OK, or Enter on the form, runs
' Verify, which gathers broken rules and throws FormVerificationException if there are any. Only
' when verification passes are the backing fields written and DialogResult set to OK. A date
' already set in PriceListDate before showing makes Verify reject that same date.
Option Strict Off
Option Explicit On 

Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS
Imports RALRIVEL.Security
Imports RALRIVEL.Vendor
Imports RALRIVEL.ServiceAgents
Imports RALRIVEL.Common

Partial Public Class frmNewPriceList

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Class Data "
    Private mVendorPriceListItems As New VendorPriceListItems()
    Private mIsPreviousValuesUsed As Boolean

    ''' <summary>
    ''' Reused across Verify calls; each call clears it first, so rules from a previous attempt
    ''' never carry over.
    ''' </summary>
    Private mBrokenRules As New Rules()
    ''' <summary>
    ''' Starts as Date.MinValue, which Verify reads as "no earlier date to compare against".
    ''' </summary>
    Private mPriceListDate As Date
    Private mStaffMember As String

    Private Const TitleBarText As String = "New Price List"
    ''' <summary>
    ''' Stored as a string but compared with the Integer from Asc, which Option Strict Off allows by
    ''' converting implicitly.
    ''' </summary>
    Private Const EnterKey As String = "13" 'Ascii value for an Enter key.

#End Region

#Region " Class Properties "

    Public Property VendorPriceListItems() As VendorPriceListItems
        Get
            Return mVendorPriceListItems
        End Get
        Set(ByVal Value As VendorPriceListItems)
            mVendorPriceListItems = Value
        End Set
    End Property

    Public Property IsPreviousValuesUsed() As Boolean
        Get
            Return mIsPreviousValuesUsed
        End Get
        Set(ByVal Value As Boolean)
            mIsPreviousValuesUsed = Value
        End Set
    End Property

    Public Property PriceListDate() As Date
        Get
            Return mPriceListDate
        End Get
        Set(ByVal Value As Date)
            mPriceListDate = Value
        End Set
    End Property

    Public Property StaffMember() As String
        Get
            Return mStaffMember
        End Get
        Set(ByVal Value As String)
            mStaffMember = Value
        End Set
    End Property


#End Region

#Region " Class Methods "

    Private Sub LoadStaffMembers()

        LoadUserProfiles(cboStaffMembers)

    End Sub

    ''' <summary>
    ''' Every rule is checked before anything is thrown, so all problems are reported at once. The
    ''' throw sits in Finally, so when rules exist it replaces any exception raised by the Try
    ''' block.
    ''' </summary>
    Private Sub Verify()

        Me.Cursor = Cursors.WaitCursor
        Dim resourceMgr As New ResourceManager
        Try
            mBrokenRules.Clear()

            If Me.uccPricelistDate.Text Is String.Empty Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, resourceMgr.GetString(10032).Replace("{Control Label}", Me.lblPriceListDate.Text), "", Me.uccPricelistDate.Tag)
            End If

            If Me.cboStaffMembers.SelectedIndex = -1 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, resourceMgr.GetString(10041).Replace("{Control Label}", Me.lblStaffMember.Text), "", Me.cboStaffMembers.Tag)
            End If

            ' The control value is late-bound here; for example, with today being the 10th, a
            ' value of the 11th adds this error.
            If Me.uccPricelistDate.Value IsNot DBNull.Value AndAlso Me.uccPricelistDate.Value > Date.Today Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, "The date of the price list must be equal to or less than today's date.", "", Me.uccPricelistDate.Tag)
            End If

            ' For example, if PriceListDate was preset to the 1st and the user keeps the 1st, rule
            ' 10523 is added. While PriceListDate is still MinValue the check is skipped.
            If Me.uccPricelistDate.Value IsNot DBNull.Value AndAlso Me.mPriceListDate <> Date.MinValue AndAlso Me.uccPricelistDate.Value = Me.PriceListDate Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, resourceMgr.GetString(10523).Replace("{Control Label}", Me.lblPriceListDate.Text), "", Me.uccPricelistDate.Tag)
            End If

        Catch ex As Exception

            Throw ex

        Finally

            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Codes 47 to 57 are '/' and the digits '0' to '9', the only characters a typed date needs.
    ''' </summary>
    Private Function IsDate(ByVal keyAscii As Integer) As Boolean

        Try
            Select Case keyAscii
                Case 47 To 57
                    Return True
                Case Else
                    Return False
            End Select
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Errors are passed to HandleException and not rethrown, so the form still opens. If no
    ''' profiles come back, the combo stays unbound and Verify's staff rule can never pass.
    ''' </summary>
    Private Sub LoadUserProfiles(ByVal cboBox As ComboBox)

        Dim userProfiles As New UserProfiles
        Dim userProfileString As String
        Dim Translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim aFilters As Filters

        Try

            userProfileString = ServiceInstance.SecurityServices.GetUserProfiles
            Translator.fromXML(userProfileString, userProfiles)

            If userProfiles.Count > 0 Then

                'Load only active accounts whose InActive date has not expired.
                aFilters = New Filters
                ' Both filters are combined with AND: the account must be active and have no
                ' inactive date set (MinValue).
                aFilters.Add(New Filter("IsActive", OperatorType.EqualTo, True), ComparerType.AndOperator)
                aFilters.Add(New Filter("InActiveDate", OperatorType.EqualTo, Date.MinValue), ComparerType.AndOperator)
                userProfiles = DirectCast(userProfiles.Search(aFilters), UserProfiles)
                userProfiles.Sort("StaffMember", SortDirection.Ascending)

                With cboBox
                    ' A fresh BindingContext gives the combo its own currency manager, so its
                    ' position is not shared with other controls bound to the same list.
                    .BindingContext = New BindingContext
                    .DataSource = userProfiles
                    .DisplayMember = "StaffMember"
                    .ValueMember = "UserId"
                End With

                ' Clearing the selection forces the user to pick a staff member, which Verify
                ' requires.
                cboBox.SelectedIndex = -1

            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            userProfiles = Nothing

        End Try

    End Sub

#End Region

#Region " Event Handlers "

    Private Sub frmNewPriceList_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Me.Text = TitleBarText
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\" & "Vendor.chm"

        Me.uccPricelistDate.Text = DateTime.Now()
        LoadStaffMembers()

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor
        Try

            ' Verify throws when any rule is broken, so the lines below only run after a clean
            ' check. The error is shown and the dialog stays open.
            Verify()

            If Me.chkUsePreviousPrices.Checked = True Then
                Me.mIsPreviousValuesUsed = True
            Else
                Me.mIsPreviousValuesUsed = False
            End If

            ' Because ValueMember is "UserId", this stores the user id, not the displayed staff
            ' name.
            Me.mStaffMember = CStr(Me.cboStaffMembers.SelectedValue)
            Me.mPriceListDate = CDate(uccPricelistDate.Value)

            ' Setting DialogResult closes a modally shown dialog and reports OK to the caller.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    Private Sub uccPricelistDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uccPricelistDate.KeyPress

        Me.Cursor = Cursors.WaitCursor
        Try

            ' Only '/', the digits and Backspace reach the text. T, F, M and L are also suppressed as typed
            ' characters, but the Select below still sets the date from them.
            e.Handled = Not IsDate(CInt(AscW(e.KeyChar))) AndAlso e.KeyChar <> ControlChars.Back

            ' Only uppercase letters match. For example, pressing "F" on the 20th sets the 1st of
            ' the same month, while a lowercase "f" is simply suppressed and changes nothing.
            Select Case e.KeyChar

                Case "T"c
                    'Today

                    Me.uccPricelistDate.Value = Date.Today()

                Case "F"c
                    'First day of this month

                    Me.uccPricelistDate.Value = New Date(Date.Today.Year, Date.Today.Month, 1)

                Case "M"c
                    'Middle of this month

                    Me.uccPricelistDate.Value = New Date(Date.Today.Year, Date.Today.Month, 15)

                Case "L"c
                    'Last day of this month

                    Me.uccPricelistDate.Value = Utilities.GetMonthEndDate(Date.Today)

            End Select

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frmNewPriceList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        ' Enter goes through the same OK path, verification included.
        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)
        End If

    End Sub

#End Region

End Class
