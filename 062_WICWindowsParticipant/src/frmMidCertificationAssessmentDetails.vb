' Shows a read-only summary of one mid-certification assessment. The constructor stores the
' assessment ID and State WIC ID, and OnLoad then calls LoadData. LoadData blanks every data
' label, fetches the assessment through the participant services agent, and fills each label only
' when its value is present. Any failure while loading is passed to HandleException instead of
' leaving the form's load handler.
#Region "Imports Statements"

Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports WIC.LocalCache
Imports WIC.Participant

#End Region

Public Class frmMidCertificationAssessmentDetails
    Inherits BaseForm

    '-----------------------------------------------------------------------------------------------------
    ' Private Members 
    '-----------------------------------------------------------------------------------------------------

#Region "Private Members "

    ''' <summary>
    ''' Key passed to GetMidCertificationAssessment; set once in the constructor.
    ''' </summary>
    Private mMidcertificationId As Integer
    Private mStateWicId As String

#End Region

#Region "Constructors"

    Public Sub New(ByVal FormTitle As String, ByVal Icon As System.Drawing.Icon, ByVal MidcertificationID As Integer, ByVal StateWicID As String)

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.Text = FormTitle
        ' The null-conditional lets a Nothing icon through unchanged; otherwise the form gets its
        ' own copy of the icon.
        Me.Icon = CType(Icon?.Clone(), System.Drawing.Icon)
        mMidcertificationId = MidcertificationID
        mStateWicId = StateWicID
        SetHelpTopic("500200")
    End Sub

#End Region

    '-----------------------------------------------------------------------------------------------------
    ' Form Events 
    '-----------------------------------------------------------------------------------------------------

#Region "Form Events "

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Try
            ' The base load runs first, so the BaseForm setup is done before the labels are
            ' filled.
            MyBase.OnLoad(e)
            LoadData()
        Catch Exp As Exception
            Me.HandleException(Exp, Me.Text)
        End Try
    End Sub

#End Region

    '-----------------------------------------------------------------------------------------------------
    ' Private Members 
    '-----------------------------------------------------------------------------------------------------

#Region "Private Members "

    Private Sub LoadData()

        'Clean up.
        lblStateWicIDData.Text = String.Empty
        ' All labels start blank, so any value the assessment lacks shows as empty.
        lblDueDateData.Text = String.Empty
        lblStartDateData.Text = String.Empty
        lblCompletedDateData.Text = String.Empty
        lblWicStatusData.Text = String.Empty
        lblStaffMemberData.Text = String.Empty

        If Not String.IsNullOrEmpty(mStateWicId) Then
            lblStateWicIDData.Text = mStateWicId
        End If

        ' When this returns Nothing, only the State WIC ID label can show a value.
        Dim oMidCertificationAssessment As MidCertificationAssessment = Instance.ParticipantServicesAgent().GetMidCertificationAssessment(Nothing, mMidcertificationId)

        If oMidCertificationAssessment IsNot Nothing Then

            ' A date equal to Date.MinValue counts as unset and stays blank; other dates show as a
            ' two-digit month and day and a four-digit year.
            If oMidCertificationAssessment.DueDate > Date.MinValue Then
                Me.lblDueDateData.Text = oMidCertificationAssessment.DueDate.ToString("MM/dd/yyyy")
            End If

            If oMidCertificationAssessment.StartDate > Date.MinValue Then
                Me.lblStartDateData.Text = oMidCertificationAssessment.StartDate.ToString("MM/dd/yyyy")
            End If

            If oMidCertificationAssessment.CompletedDate > Date.MinValue Then
                Me.lblCompletedDateData.Text = oMidCertificationAssessment.CompletedDate.ToString("MM/dd/yyyy")
            End If

            If Not String.IsNullOrEmpty(oMidCertificationAssessment.WicStatus) Then
                ' The stored status code is shown as its description from the cached reference
                ' dictionary.
                Me.lblWicStatusData.Text = LocalCache.ReferenceDictionary.WicStatus.GetDescription(oMidCertificationAssessment.WicStatus)
            End If

            If Not String.IsNullOrEmpty(oMidCertificationAssessment.CompletedUserName) Then
                Me.lblStaffMemberData.Text = oMidCertificationAssessment.CompletedUserName
            End If
        End If

    End Sub

#End Region

End Class
