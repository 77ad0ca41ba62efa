' Shows, for one participant and food item, how a quantity is estimated to spread over the coming
' months. The constructor stores its inputs, builds calculator input from the prescription date
' and derives a start and end date window from certification dates, birth date and adjusted WIC
' status and age. On Load, Display passes that window to FoodItemDistributor, which fills a
' month-keyed quantity table. Display then lays that table out as month and quantity labels, with
' an arrow over the current month. Escape or Enter closes the form.
Imports System.Windows.Forms
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.FoodInstruments
Imports WIC.Common

Public Class frmEstimatedDistribution
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private mTimeFrameStart As Date
    Private mTimeFrameEnd As Date
    Private mParticipant As WIC.Participant.Participant
    Private mFoodItem As FoodItem
    Private mIsComplianceBuy As Boolean
    Private mFoodPrescription As FoodPrescription
    Private mIsInvokedFromIssueChecks As Boolean
    Private mQty As Decimal
    Private mCalcInputStart As CalculatorInputData

    Private ReadOnly Property DOB() As Date
        Get
            Return mParticipant.Member.DateOfBirth
        End Get
    End Property

    Public Sub New(ByVal Participant As WIC.Participant.Participant, ByVal foodItem As FoodItem, _
                   ByVal timeFrameEnd As Date, ByVal foodPrescription As FoodPrescription, _
                   ByVal isComplianceBuy As Boolean, ByVal isInvokedFromIssueChecks As Boolean, _
                   ByVal Qty As Decimal)

        InitializeComponent()

        Try
            mParticipant = Participant
            mFoodItem = foodItem
            mIsComplianceBuy = isComplianceBuy
            mFoodPrescription = foodPrescription
            mIsInvokedFromIssueChecks = isInvokedFromIssueChecks
            mQty = Qty
            ' SetTimeFrameDates reads DOB, adjusted status and minimum age from this object, so it
            ' has to be built before that call.
            mCalcInputStart = New CalculatorInputData(mParticipant, foodPrescription.PrescriptionDate, Nothing, Nothing)

            SetTimeFrameDates(timeFrameEnd)

        Catch ex As Exception
            ' A failure is reported but the form is still created, possibly with a partly set
            ' window.
            HandleException(ex, Me.Text)
        End Try


    End Sub

    Private Sub frmEstimatedDistribution_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Display()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmEstimatedDistribution_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Escape OrElse e.KeyCode = System.Windows.Forms.Keys.Enter Then
            Me.Close()
        End If
    End Sub

    Private mlstQty As New List(Of Label)
    Private mlstMonth As New List(Of Label)
    Private mlstArrow As New List(Of PictureBox)


    Private Sub Display()

        Dim rm As New ResourceManager
        pbArrow.Image = rm.GetImage(CType(22, Decimal))

        Dim fid As New FoodItemDistributor(mTimeFrameStart, mTimeFrameEnd)

        ' Quantities is computed only for the mTimeFrameStart to mTimeFrameEnd window set in the
        ' constructor.
        fid.DetermineDistribution(mQty, mCalcInputStart, mFoodItem.FoodItemId, _
                                  mFoodPrescription.FormulaQty, mFoodPrescription.HasBabyFood)

        lblDescription.Text = fid.GetDescription(mCalcInputStart, mFoodItem)

        Dim dt As Date = mTimeFrameStart
        Dim i As Integer = 0
        ' dt moves forward one month per key starting at mTimeFrameStart, so month names match
        ' only if the keys come in month order; the key also gives the column position, e.g. key 2
        ' gives Left = -8 + 144 = 136.
        For Each itm As Integer In fid.Quantities.Keys
            Dim lblNewMonth As New Label
            lblNewMonth.Text = String.Format("{0}. {1}", itm, dt.ToString("MMM yy"))
            lblNewMonth.Size = New Size(72, 23)
            lblNewMonth.TextAlign = System.Drawing.ContentAlignment.TopCenter
            lblNewMonth.Top = lblMonth.Top
            lblNewMonth.Left = -8 + 72 * itm
            lblNewMonth.ForeColor = System.Drawing.SystemColors.Highlight
            pnlMonths.Controls.Add(lblNewMonth)

            Dim lblNewQty As New Label
            lblNewQty.Text = fid.Quantities(itm).ToString("0.#")
            lblNewQty.Size = lblNewMonth.Size
            lblNewQty.TextAlign = System.Drawing.ContentAlignment.TopCenter
            lblNewQty.Top = lblQty.Top
            lblNewQty.Left = lblNewMonth.Left
            lblNewQty.ForeColor = System.Drawing.SystemColors.Highlight
            pnlMonths.Controls.Add(lblNewQty)

            ' The arrow is centred over the column whose month and year match the current date; if
            ' none match, its visibility is left as the designer set it.
            If Now.Month = dt.Month Then
                If Now.Year = dt.Year Then
                    pbArrow.Visible = True
                    pbArrow.Left = CInt(lblNewMonth.Left + ((lblNewMonth.Width - pbArrow.Width) / 2))
                End If
            End If

            dt = dt.AddMonths(1)

            ' The panel ends 100 pixels past the latest column's left edge, e.g. key 3 with Left
            ' 208 gives width 308.
            pnlMonths.Width = lblNewMonth.Left + 50
            If lblNewMonth.Left + 100 > pnlMonths.Width Then
                pnlMonths.Width = lblNewMonth.Left + 100
            End If

            i += 1
            ' At most six columns are drawn, so a longer window shows only its first six months.
            If i = 6 Then
                Exit For
            End If
        Next

    End Sub

    Private Sub SetTimeFrameDates(ByVal timeFrameEnd As Date)

        ' The local DOB comes from the calculator input and drives the age-band clamps below,
        ' while Me.DOB reads the member record for the default start.
        Dim DOB As Date = mCalcInputStart.DOB

        Dim cert As WIC.Participant.Certification = mParticipant.Certification
        If Not (cert Is Nothing) Then
            mTimeFrameStart = cert.EffectiveDate
        End If

        ' With no certification effective date, the start is DOB plus six months once that date
        ' has passed, otherwise DOB, and never earlier than today. Example: DOB 1 Jan, today 10
        ' Sep gives 1 Jul, raised to 10 Sep.
        If mTimeFrameStart = Nothing Then
            If Now > Me.DOB.AddMonths(6) Then
                mTimeFrameStart = Me.DOB.AddMonths(6)
            Else
                mTimeFrameStart = Me.DOB
            End If

            If mTimeFrameStart < Today Then
                mTimeFrameStart = Today
            End If

        End If

        ' A caller-supplied end wins; otherwise the certification end or DetermineCertEndDate
        ' supplies it, but only when the form is opened neither from issue checks nor for a
        ' compliance buy, leaving the end as the default date in those cases.
        If timeFrameEnd <> Nothing Then
            mTimeFrameEnd = timeFrameEnd
        Else
            If mIsInvokedFromIssueChecks = False AndAlso mIsComplianceBuy = False Then
                If cert IsNot Nothing AndAlso cert.EndDate <> Nothing Then
                    mTimeFrameEnd = cert.EndDate
                Else
                    mParticipant.DetermineCertEndDate(mTimeFrameEnd, False)
                End If
            End If
        End If

        ' Infant ages are compared with month offsets from DOB and child ages with year offsets;
        ' infant ages 3 and 5 leave the window unchanged.
        Select Case mCalcInputStart.WicStatusCodeAdjusted
            Case WIC.Common.Enums.WicStatusCode.Infant
                Select Case mCalcInputStart.MinAgeAdjusted
                    Case 0
                        ' If the end is still the default date, this test is false and the end
                        ' stays unset.
                        If DOB.AddMonths(1) < mTimeFrameEnd Then
                            mTimeFrameEnd = DOB.AddMonths(1)
                        End If

                    Case 1, 2
                        If DOB.AddMonths(1) > mTimeFrameStart Then
                            mTimeFrameStart = DOB.AddMonths(1)
                        End If
                        If DOB.AddMonths(4) < mTimeFrameEnd Then
                            mTimeFrameEnd = DOB.AddMonths(4)
                        End If
                    Case 3, 5

                    Case 4
                        If DOB.AddMonths(4) > mTimeFrameStart Then
                            mTimeFrameStart = DOB.AddMonths(4)
                        End If
                        If DOB.AddMonths(6) < mTimeFrameEnd Then
                            mTimeFrameEnd = DOB.AddMonths(6)
                        End If
                    Case 6
                        If DOB.AddMonths(6) > mTimeFrameStart Then
                            mTimeFrameStart = DOB.AddMonths(6)
                        End If
                        If DOB.AddYears(1) < mTimeFrameEnd Then
                            mTimeFrameEnd = DOB.AddYears(1)
                        End If
                End Select

            Case WIC.Common.Enums.WicStatusCode.Child
                Select Case mCalcInputStart.MinAgeAdjusted
                    Case 1
                        ' Child bands replace both dates only when the birthday falls after the
                        ' current start, overriding even a caller-supplied end; age 3 runs to the
                        ' fifth birthday.
                        If DOB.AddYears(1) > mTimeFrameStart Then
                            mTimeFrameStart = DOB.AddYears(1)
                            mTimeFrameEnd = DOB.AddYears(2)
                        End If

                    Case 2
                        If DOB.AddYears(2) > mTimeFrameStart Then
                            mTimeFrameStart = DOB.AddYears(2)
                            mTimeFrameEnd = DOB.AddYears(3)
                        End If
                    Case 3
                        If DOB.AddYears(3) > mTimeFrameStart Then
                            mTimeFrameStart = DOB.AddYears(3)
                            mTimeFrameEnd = DOB.AddYears(5)
                        End If
                End Select
        End Select
    End Sub

End Class
