' Collects a From/To date range in a dialog and supplies the column captions and Excel column
' formats for the peer group override price report. The constructor clears both dates, so the user
' must enter them before the dialog can return. OK runs ValidateForm, which gathers every date
' problem into one rule set. If any rule fails it throws, and the form stays open; otherwise the
' form closes with DialogResult.OK. Cancel closes with DialogResult.Cancel. The two shared
' functions need no form instance and return fresh lists on each call.
Imports Wic.Common
Imports Wic.Vendor
Imports Wic.Reporting
Imports Wic.Windows.Common
Imports WinHelp = System.Windows.Forms.Help

Imports Microsoft.Office.Interop.Excel
Imports Microsoft.VisualBasic


Public Class frmPeerGroupPriceOverride
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The icon is cloned, so this form holds its own copy of the caller's icon; a Nothing icon
    ''' stays Nothing. sText becomes the window caption.
    ''' </summary>
    Public Sub New(ByVal Icon As System.Drawing.Icon, ByVal sText As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.Icon = CType(If(Icon IsNot Nothing, Icon.Clone, Nothing), System.Drawing.Icon)
        Me.Text = sText

        ' Both date controls start as Nothing, which ValidateForm treats as missing, so OK fails
        ' until the user enters both dates.
        uccFrom.Value = Nothing
        uccTo.Value = Nothing


    End Sub

    ''' <summary>
    ''' Returns nine captions in the order they are added; a new report column needs its caption
    ''' inserted at the matching position.
    ''' </summary>
    Public Shared Function LoadVendorPeerGroupOverRidePriceReportHeader() As ArrayList
        Dim aColumnCaption As New ArrayList

        Try

            aColumnCaption.Add("Peer Group")
            aColumnCaption.Add("Peer Group Description")
            aColumnCaption.Add("Distribution Item ID")
            aColumnCaption.Add("Distribution Item Description")
            aColumnCaption.Add("Date of Change")
            aColumnCaption.Add("Average Price")
            aColumnCaption.Add("Override Price")
            aColumnCaption.Add("MAR Price")
            aColumnCaption.Add("Staff Member Name")

        Catch ex As Exception
            Throw ex
        End Try
        Return aColumnCaption
    End Function

    ''' <summary>
    ''' Returns twelve entries, each pairing an Excel column range from A through L with the "@"
    ''' text format. They are listed with D and E before C, as written, so any code that relies on
    ''' their order sees that sequence.
    ''' </summary>
    Public Shared Function LoadVendorPeerGroupOverRidePriceColumnFormat() As ArrayList
        Dim aColumnFormat As New ArrayList

        Try
            aColumnFormat.Add("A:A,@")
            aColumnFormat.Add("B:B,@")
            aColumnFormat.Add("D:D,@")
            aColumnFormat.Add("E:E,@")
            aColumnFormat.Add("C:C,@")
            aColumnFormat.Add("F:F,@")
            aColumnFormat.Add("G:G,@")
            aColumnFormat.Add("H:H,@")
            aColumnFormat.Add("I:I,@")
            aColumnFormat.Add("J:J,@")
            aColumnFormat.Add("K:K,@")
            aColumnFormat.Add("L:L,@")


        Catch ex As Exception
            Throw ex
        End Try
        Return aColumnFormat
    End Function

#End Region

#Region " Class Variables "

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Passive form data in edit-mode?
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    Private mEditingStarted As Boolean = False

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' The resource manager to use when getting string from the resource table.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    Private mResourceManager As WIC.Common.ResourceManager = Nothing
#End Region

#Region " Class Properties "
    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Get/Set EditingStarted value to the global application.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    Private Property EditingStarted() As Boolean
        Get
            Return mEditingStarted
        End Get
        Set(ByVal Value As Boolean)
            mEditingStarted = Value
        End Set
    End Property

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Return the resource manager instance.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    Private ReadOnly Property ResourceManager() As WIC.Common.ResourceManager
        Get
            ' The manager is created on first access and reused afterwards, so every message
            ' lookup on this form goes through one instance.
            If mResourceManager Is Nothing Then mResourceManager = New WIC.Common.ResourceManager
            Return mResourceManager
        End Get
    End Property


    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' The dictionary object that reference the vendor ID.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    Private mValidVendor As Dictionary(Of Integer, DataRow) = Nothing

    Private ReadOnly Property ValidVendor() As Dictionary(Of Integer, DataRow)
        Get
            ' Created empty on first access; each call after that returns the same dictionary,
            ' keyed by integer.
            If mValidVendor Is Nothing Then mValidVendor = New Dictionary(Of Integer, DataRow)
            Return mValidVendor
        End Get
    End Property
#End Region

#Region " Routines "

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Validate form data.
    ''' </summary>
    ''' --------------------------------------------------------------------------------
    Private Sub ValidateForm()
        Dim oRules As DRALENIA.BPDS.Rules = Nothing
        Dim fromDateOk As Boolean = True
        Dim toDateOk As Boolean = True
        Try

            ClearHalo()

            ' Every failed check is added to this one rule set rather than thrown on its own, so
            ' the user sees all date problems at once.
            oRules = New DRALENIA.BPDS.Rules

            ' A value counts as missing when it is DBNull, Nothing or an empty string. CDate is
            ' only reached in the Else branch, so it never sees these values.
            If uccFrom.Value Is DBNull.Value OrElse uccFrom.Value Is Nothing OrElse (TypeOf uccFrom.Value Is String AndAlso uccFrom.Value = "") Then
                fromDateOk = False
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ResourceManager.GetString(10024).Replace("{Control Label}", "From date"), "", uccFrom.Tag)

            Else

                ' The comparison uses Now, including the time of day, so a date later than the
                ' current moment is rejected.
                If CDate(uccFrom.Value) > Now Then
                    oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, String.Format(ResourceManager.GetString(10619), lblFrom.Text), "", uccFrom.Tag)
                End If
            End If

            If uccTo.Value Is DBNull.Value OrElse uccTo.Value Is Nothing OrElse (TypeOf uccTo.Value Is String AndAlso uccTo.Value = "") Then
                toDateOk = False
                oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ResourceManager.GetString(10024).Replace("{Control Label}", "To date"), "", uccTo.Tag)

            Else

                If CDate(uccTo.Value) > Now Then
                    oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, String.Format(ResourceManager.GetString(10619), lblTo.Text), "", uccTo.Tag)
                End If
            End If

            ' The order check runs only when both dates are present. For example, a From date one
            ' day after the To date adds one error, and that error is attached to the From
            ' control's tag.
            If fromDateOk Then
                If toDateOk AndAlso CDate(uccFrom.Value) > CDate(uccTo.Value) Then
                    oRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, String.Format(ResourceManager.GetString(10607), lblFrom.Text, lblTo.Text), "", uccFrom.Tag)
                End If
            End If


            ' Throwing with the collected rules stops btnOK_Click before it sets DialogResult.
            ' Focus returns to the form first.
            If oRules.Count > 0 Then
                Me.Focus()
                Throw New DRALENIA.BPDS.FormVerificationException(oRules)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            oRules = Nothing
        End Try
    End Sub

#End Region

#Region " frmModifyPriceUtilization Event Handlers "

    Private Sub frmPeerGroupPriceOverride_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The help file is looked up one folder above the application base directory, and F1
            ' on the form opens it at the given topic id.
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "28700")


        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub
#End Region

#Region " OK/Cancel button handlers "
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try

            ' If validation throws, the next two lines are skipped. HandleException then reports
            ' the rules, and the dialog stays open for correction.
            ValidateForm()

            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Cancel skips validation, so it works even when the dates are empty or invalid.
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
#End Region

End Class
