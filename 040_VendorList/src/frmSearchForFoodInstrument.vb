' Lets the user enter the start of a food instrument type and picks out the matching WIC status
' records from the local reference cache for the calling form. Clicking OK runs Verify, which
' trims the entry, loads every FoodInstrumentTypeWicStatus record and keeps those whose type
' begins with the entry. Verify throws a FormVerificationException holding error rules when the
' entry is blank, nothing matches or loading fails. DialogResult becomes OK only when Verify
' throws nothing, after which the caller reads FoodInstrumentType and
' FoodInstrumentTypeWicStatuses. Keystrokes in the text box are filtered so only alphanumeric
' characters get through.
Option Explicit On 
Option Strict On

Imports Wic.Common
Imports Wic.Common.HelpIntegration
Imports Wic.Security
Imports Wic.FoodInstruments
Imports Wic.Windows.FoodInstruments
Imports MainExecutableEnum = Wic.Common.HelpIntegration.MainExecutableEnum
Imports MainExecutableModeEnum = Wic.Common.HelpIntegration.MainExecutableModeEnum
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms


Public Class frmSearchForFoodInstrument

#Region "Constructors"
    ''' <summary>
    ''' The icon is optional; when Nothing is passed, the form keeps the icon set by the designer.
    ''' </summary>
    Public Sub New(ByVal icon As System.Drawing.Icon)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        If Not (icon Is Nothing) Then
            Me.Icon = icon
        End If

    End Sub
#End Region

#Region "Constants"
    ' This constant contains the text for the title bar of this form
    Private Const Title As String = "Food Instrument Type Search"
#End Region

#Region "Fields"
    ''' <summary>
    ''' Verify overwrites this with the trimmed text before checking it, so the field changes even
    ''' when verification fails.
    ''' </summary>
    Private mFoodInstrumentType As String
    Dim mResourceManager As New ResourceManager
    ''' <summary>
    ''' Verify puts a new, empty collection here on every run that gets past the blank check, so
    ''' earlier matches are dropped even when the new search finds none.
    ''' </summary>
    Private mFoodInstrumentTypeWicStatuses As FoodInstrumentTypeWicStatuses

#End Region

#Region "Properties"
    Public Property FoodInstrumentType() As String
        Get
            Return Me.mFoodInstrumentType
        End Get
        Set(ByVal Value As String)
            Me.mFoodInstrumentType = Value
        End Set
    End Property

    Public Property FoodInstrumentTypeWicStatuses() As FoodInstrumentTypeWicStatuses
        Get
            Return Me.mFoodInstrumentTypeWicStatuses
        End Get
        Set(Value As FoodInstrumentTypeWicStatuses)
            Me.mFoodInstrumentTypeWicStatuses = Value
        End Set
    End Property

#End Region


    Private Sub Verify()
        Dim rules As New Rules
        Dim wicStatuses As FoodInstrumentTypeWicStatuses, wicStatus As FoodInstrumentTypeWicStatus
        Dim localReferenceData As New Wic.LocalCache.LocalReferenceData
        wicStatuses = New FoodInstrumentTypeWicStatuses


        Try
            ClearHalo()

            ' take the value out of the control and put in into a variable
            mFoodInstrumentType = txtFoodInstrumentType.Text.Trim

            ' Text that is only spaces, such as "  ", trims to "" and is rejected here; the Return
            ' still runs the Finally block, which throws the rule.
            If mFoodInstrumentType.Length = 0 Then
                rules.Add(Rule.LevelTypeEnum.Error, _
                      mResourceManager.GetString(MessageNumberEnum.UserMustEnterAValueForRequiredFields).Replace _
                      ("{Control Label}", lblFoodInstrumentType.Text), String.Empty, _
                      CStr(txtFoodInstrumentType.Tag))

                Return
            End If
            localReferenceData.GetData(Wic.LocalCache.LocalReferenceData.TableEnum.FoodInstrumentTypeWicStatuses, _
                   Mapping.FoodInstrumentTypeWicStatusMapping.GetMappings, _
                   wicStatuses, Nothing, False)


            mFoodInstrumentTypeWicStatuses = New FoodInstrumentTypeWicStatuses
            For Each wicStatus In CType(wicStatuses, ArrayList)
                ' Only prefixes match: entering "AB" keeps "AB" and "ABC" but not "XAB". The
                ' comparison is case-sensitive.
                If wicStatus.FoodInstrumentType.StartsWith(mFoodInstrumentType) Then
                    CType(mFoodInstrumentTypeWicStatuses, ArrayList).Add(wicStatus)
                End If
            Next

            ' check for no rows returned
            If CType(mFoodInstrumentTypeWicStatuses, ArrayList).Count = 0 Then
                rules.Add(Rule.LevelTypeEnum.Error, _
                          mResourceManager.GetString(MessageNumberEnum.NoSearchCriteriaCouldBeFound), String.Empty, CStr(txtFoodInstrumentType.Tag))
            End If

            ' these exceptions will be thrown back to the calling form
        Catch ex As Exception
            ' Any failure, including one from the cache load, becomes an error rule carrying the
            ' exception message, so callers only ever see FormVerificationException.
            rules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            ' The throw sits in Finally so it covers the early Return, the no-match rule and the
            ' Catch path alike.
            If CType(rules, ArrayList).Count > 0 Then
                Throw New FormVerificationException(rules)
            End If
            rules = Nothing
        End Try


    End Sub

    Private Sub frmSearchForFoodInstrument_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() + GetHelpPath(MainExecutableEnum.FoodInstruments, _
         MainExecutableModeEnum.Unknown)
        Me.HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "40700")


        Try
            Me.Text = Title

            ' let the user know about the problem
        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally

            ' reset back to the normal cursor
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' set the initial cursor
        Me.Cursor = Cursors.WaitCursor
        Dim rules As New Rules

        Try
            ' this procedure will check for errors
            Verify()

            ' This line runs only when Verify returns normally; on any verification error,
            ' DialogResult is left as it was.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

            ' let the user know about the problem
        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally

            ' reset back to the normal cursor
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub txtFoodInstrumentType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles txtFoodInstrumentType.KeyPress

        Try

            ' only accept alphanumeric characters
            e.Handled = Not Utilities.IsAlphanumeric(Asc(e.KeyChar))

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
End Class
