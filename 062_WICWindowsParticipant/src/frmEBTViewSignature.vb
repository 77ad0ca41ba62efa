''' <summary>
''' Displays a stored EBT card signature next to its card number, household ID, participant ID and
''' date. The caller sets the five properties before the form loads, because Load reads their
''' backing fields. StateWicID is not shown on screen, but it is sent with the card number and
''' create date to look up the signature image.
''' </summary>
Public Class frmEBTViewSignature

#Region "Class Variables"

    Private mStateWicID As String
    Private mHouseholdID As String
    Private mParticipantID As String
    Private mCardNumber As String
    Private mCreateDate As String

#End Region

#Region "Interface"

  #Region "Properties"

    Public Overloads Property StateWicID() As String
      Get
        Return mStateWicID
      End Get
      Set(ByVal Value As String)
        mStateWicID = Value
      End Set
    End Property

    Public Overloads Property HouseholdID() As String
      Get
        Return mHouseholdID
      End Get
      Set(ByVal Value As String)
        mHouseholdID = Value
      End Set
    End Property

    Public Overloads Property ParticipantID() As String
      Get
        Return mParticipantID
      End Get
      Set(ByVal Value As String)
        mParticipantID = Value
      End Set
    End Property

    Public Overloads Property CardNumber() As String
      Get
        Return mCardNumber
      End Get
      Set(ByVal Value As String)
        mCardNumber = Value
      End Set
    End Property

    Public Overloads Property CreateDate() As String
      Get
        Return mCreateDate
      End Get
      Set(ByVal Value As String)
        mCreateDate = Value
      End Set
    End Property

#End Region


#End Region

#Region "Event Procedures"

    ''' <summary>
    ''' Any failure while filling the labels or loading the signature is passed to a late-bound
    ''' HandleException on the sender. The form then closes, and it is disposed only when not shown
    ''' modally.
    ''' </summary>
    Private Sub frmEBTCardHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Resources As New WIC.Common.ResourceManager

        Me.Cursor = Cursors.WaitCursor

        Try
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"

            'set the icon
            Me.Icon = Resources.GetIcon(4001D)
            Me.Text = "View Signature"

            Me.lblCardNumberValue.Text = mCardNumber
            Me.lblHouseholdIDValue.Text = mHouseholdID
            Me.lblParticipantIDValue.Text = mParticipantID
            Me.lblDateValue.Text = mCreateDate

            LoadSignature()
        Catch ex As Exception
            sender.HandleException(ex, Me.Text)
            Me.Close()
            If Not Me.Modal Then Me.Dispose()
        Finally
            ' Restores the normal cursor whether loading succeeded or failed.
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        ' Setting DialogResult closes a modal form and returns Cancel to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Fetches the signature data for this card and date from the participant service and draws it
    ''' into the picture box.
    ''' </summary>
    Private Sub LoadSignature()
      Dim imageData As String = WIC.ServiceAgents.ServiceInstance.ParticipantServices().GetEBTCardSignature(mStateWicID, _
                                                                mCardNumber, mCreateDate)

      ' When the service returns Nothing, the picture box stays empty and no error is raised.
      If Not imageData Is Nothing Then
        Dim signatureDevice As New WIC.Windows.Common.SignatureDeviceController
        ' The image is rendered at a fixed 335 by 166 size.
        pbSignature.Image = signatureDevice.GetSignatureImage(imageData, 335, 166)
      End If
    End Sub
#End Region

End Class
