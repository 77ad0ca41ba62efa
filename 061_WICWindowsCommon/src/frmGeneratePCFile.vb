' Builds a fixed-width text file with one line per participant row, reading the rows from the
' database named by the ServerName, DatabaseName, UserId and Password properties, which must be
' set before the form loads. On load, Initialize first asks ParticipantManager for clinics with
' missing LAD codes and, only when there are none, asks the user for a file name. It then starts a
' worker thread, GetUSDAData, which fetches the rows and calls ProcessMembers to write them. The
' worker never touches controls directly: every label, progress bar, timer and DialogResult change
' is posted to mUIContext. Cancel stops the loop through the shared mExit flag, and a timer
' redraws a percentage over the progress bar.
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.Shared

Imports WIC.Common
Imports WIC.Participant
Imports System
Imports System.IO


Public Class frmGeneratePCFile
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Private Constants"
    Private Const FormTitle As String = "Generating PC20XX File"
    Private Const DatabaseCheck As String = "Please consult with your Database Administrator" & _
                                            " to insure this database has been created and is ready" & _
                                            " for the report process."
    Private Const EstimatedLabel As String = "Estimated time to completion : 17 minutes."
    Private Const ReportCompleted As String = "Report Completed..."

    Private Const State As Integer = 10
    Private Const ClinicId As Integer = 3
    Private Const WICID As Integer = 11
    Private Const DOB As Integer = 8
    Private Const Race As Integer = 1
    Private Const WICStatus As Integer = 1
    Private Const ExpectedDelDate As Integer = 8
    Private Const WeeksGestation As Integer = 2
    Private Const CurrentCertStartDate As Integer = 8
    Private Const Gender As Integer = 1
    Private Const Priority As Integer = 1
    Private Const TANForAFDC As Integer = 1
    Private Const FoodStamps As Integer = 1
    Private Const Medicaid As Integer = 1
    Private Const Migrant As Integer = 1
    Private Const HouseholdSize As Integer = 2
    Private Const HouseholdIncome As Integer = 5
    Private Const IncomePeriod As Integer = 1
    Private Const IncomeRange As Integer = 2
    Private Const RiskFactor1 As Integer = 4
    Private Const RiskFactor2 As Integer = 4
    Private Const RiskFactor3 As Integer = 4
    Private Const Hemoglobin As Integer = 3
    Private Const Hematocrit As Integer = 3
    Private Const WeightLbs As Integer = 3
    Private Const WeightQtrLbs As Integer = 1
    Private Const WeightGrams As Integer = 6
    Private Const HeightInches As Integer = 2
    Private Const Height8thInch As Integer = 1
    Private Const HeightCms As Integer = 4
    Private Const MeasurmentDate As Integer = 8
    Private Const CurrentlyBreastfed As Integer = 1
    Private Const EverBreastfed As Integer = 1
    Private Const BreastfedLength As Integer = 2
    Private Const BreastfedDataDate As Integer = 8
    Private Const FoodPackage1 As Integer = 10
    Private Const FoodPackage2 As Integer = 10
    Private Const FoodPackage3 As Integer = 10
    Private Const FoodPackage4 As Integer = 10
    Private Const FoodPackage5 As Integer = 10
    Private Const FoodPackage6 As Integer = 10
    Private Const FoodPackage7 As Integer = 10
    Private Const FoodPackage8 As Integer = 10
    Private Const FoodPackage9 As Integer = 10
    Private Const FoodPackage10 As Integer = 10
    Private Const FirstCertDate As Integer = 8
    Private Const EducationLevel As Integer = 2
    Private Const HouseholdWIC As Integer = 2
    Private Const PrenatalCareSource As Integer = 1
    Private Const PrenatalBeganDate As Integer = 8
    Private Const PrevPregEndDate As Integer = 8
    Private Const TotalPregnancies As Integer = 2
    Private Const TotalLiveBirths As Integer = 2
    Private Const PrePregWeightLbs As Integer = 3
    Private Const PrePregWeightQtrLbs As Integer = 1
    Private Const PrePregWeightgrams As Integer = 6
    Private Const PregLbsGained As Integer = 2
    Private Const PregQtrLbsGained As Integer = 1
    Private Const PregGramsGained As Integer = 5
    Private Const BabyBirthLbs As Integer = 2
    Private Const BabyBirthOzs As Integer = 2
    Private Const BabyBirthGrams As Integer = 4
    Private Const BabyBirthInches As Integer = 2
    Private Const BabyBirth8thInches As Integer = 1
    Private Const BabyBirthCms As Integer = 3
    Private Const LastDrVisitDate As Integer = 8
    Private Const TimeMomOnWIC As Integer = 2
    Private Const EPResults As Integer = 3
    Private Const IndianReservation As Integer = 1
    Private Const BloodTestDate As Integer = 8

    Private Const Zero As String = "0"

#End Region

#Region "Private Variables"

    Private mResourceManager As ResourceManager
    ''' <summary>
    ''' Stays Nothing unless the save dialog returns OK, so GetUSDAData uses it as the signal to do
    ''' any work at all.
    ''' </summary>
    Private mFileName As String
    ''' <summary>
    ''' Filled by the worker thread from the database and set back to Nothing once the file has been
    ''' written.
    ''' </summary>
    Private mUSDAData As System.Data.DataTable
    ''' <summary>
    ''' Set only by the Cancel button on the UI thread and read by the worker before each row is
    ''' written.
    ''' </summary>
    Private mExit As Boolean
    Private mServerName As String
    Private mDatabaseName As String
    Private mUserId As String 
    Private mPassword As String
    ' The window's thread, made with the window: the worker shows its steps through it.
    Private mUIContext As System.Threading.SynchronizationContext = System.Threading.SynchronizationContext.Current
#End Region

#Region "Private Properties"

    ''' <summary>
    ''' The worker running GetUSDAData; Cancel aborts it.
    ''' </summary>
    Private mThread As System.Threading.Thread


#End Region

#Region "Properties"
    Public Property USDAData() As System.Data.DataTable
        Get
            Return mUSDAData
        End Get
        Set(value As System.Data.DataTable)
            mUSDAData = value
        End Set
    End Property

    Public Property ServerName() As String
        Get
            Return mServerName
        End Get
        Set(value As String)
            mServerName = value
        End Set
    End Property
    Public Property DatabaseName() As String
        Get
            Return mDatabaseName
        End Get
        Set(value As String)
            mDatabaseName = value
        End Set
    End Property
    Public Property UserId() As String
        Get
            Return mUserId
        End Get
        Set(value As String)
            mUserId = value
        End Set
    End Property
    Public Property Password() As String
        Get
            Return mPassword
        End Get
        Set(value As String)
            mPassword = value
        End Set
    End Property
#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Sets the icon and title, refuses to continue when any clinic lacks a LAD code, otherwise
    ''' asks for the output path, and in every case that gets past the check starts the worker
    ''' thread. Any exception is rethrown to the Load handler, which disposes the form.
    ''' </summary>
    Private Sub Initialize()

        Dim mParticipantManager As ParticipantManager
        Dim mMissingLADCodes As DataTable
        Dim lMissingLADMessage As String
        Dim lRow As DataRow


        Try
            mResourceManager = New ResourceManager
            Me.Icon = mResourceManager.GetIcon(4042D)
            Me.Text = FormTitle

            mParticipantManager = New ParticipantManager()

            ' The connection values are trimmed here, so a property left as Nothing makes Trim
            ' throw before any database work starts.
            mMissingLADCodes = mParticipantManager.CheckForMissingLADCodes(Me.ServerName.Trim, _
                                                                           Me.DatabaseName.Trim, _
                                                                           Me.UserId.Trim, _
                                                                           Me.Password.Trim)

            ' A table that is Nothing or empty counts as no missing codes. Each row adds one
            ' indented line, for example "   12 Active Certs at 001 Name  -  004 Site", separated
            ' by tabs.
            If Not mMissingLADCodes Is Nothing AndAlso mMissingLADCodes.Rows.Count > 0 Then
                lMissingLADMessage = String.Empty
                For Each lRow In mMissingLADCodes.Rows
                    lMissingLADMessage &= vbCrLf & "   " & _
                                            lRow("NumActive").ToString & _
                                            vbTab & " Active Certs at " & _
                                            lRow("AgencyID").ToString & _
                                            " " & _
                                            lRow("AgencyName").ToString & _
                                            vbTab & "  -  " & _
                                            lRow("ServiceSiteID").ToString & _
                                            " " & _
                                            lRow("ServiceSiteName").ToString
                Next

                MsgBox("We are missing WIC LAD codes for the following clinics:" & lMissingLADMessage & vbCrLf & "We will not continue", MsgBoxStyle.Exclamation, Me.Text)

            Else
                ' CheckPathExists rejects a folder that does not exist, and OverwritePrompt asks
                ' before an existing file is replaced.
                Dim fileDialog As New SaveFileDialog()

                'Set the Filter(s)
                With fileDialog
                    .CheckPathExists = True
                    .OverwritePrompt = True
                    .Filter = "All Files (*.*)|*.*|Text Files (*.txt)|*.txt"
                    .FilterIndex = 1

                    ' Picks the first of four install folders that exists as the dialog's start
                    ' folder; the last one is used without checking whether it exists.
                    Dim Dir As New IO.DirectoryInfo("C:\Program Files (x86)\Evtaren Inc. - BPDS\wic\bin")
                    If Dir.Exists = True Then
                        .InitialDirectory = "C:\Program Files (x86)\Evtaren Inc. - BPDS\wic\bin\"
                    Else
                        Dim Dir2 As New IO.DirectoryInfo("C:\Program Files\Evtaren Inc. - BPDS\wic\bin")
                        If Dir2.Exists = True Then
                            .InitialDirectory = "c:\Program Files\Evtaren Inc. - BPDS\wic\bin\"
                        Else
                            Dim Dir3 As New IO.DirectoryInfo("C:\ Documents and Settings\All Users\GARVANEX\wic\bin")
                            If Dir3.Exists = True Then
                                .InitialDirectory = "C:\ Documents and Settings\All Users\GARVANEX\wic\bin"
                            Else
                                .InitialDirectory = "C:\Users\Public\GARVANEX\wic\bin"
                            End If
                        End If
                    End If


                    ' On Cancel, mFileName keeps its previous value, Nothing on first load, and
                    ' the worker then skips the export.
                    If .ShowDialog() = DialogResult.OK Then
                        mFileName = .FileName.Trim
                    End If
                End With
            End If

            ' The thread is started even after the missing-code message; with no file name it only
            ' posts DialogResult OK, which closes the form.
            Dim t As New System.Threading.ThreadStart(AddressOf GetUSDAData)
            Me.mThread = New System.Threading.Thread(t)

            Me.mThread.Start()

            prgPC20.PerformStep()
        Catch ex As Exception
            Throw ex
        Finally
            mResourceManager = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. It fetches the rows, writes them through ProcessMembers, and
    ''' always posts DialogResult OK in Finally so the modal form closes after success, an error or
    ''' an empty result. Posts are queued, so they take effect after this code has moved on.
    ''' </summary>
    Private Sub GetUSDAData()
        Try
            Dim mParticipantManager As ParticipantManager
            mParticipantManager = New ParticipantManager()
            If Not mFileName Is Nothing AndAlso mFileName.Length > 0 Then
                mUIContext.Post(Sub(s) Me.lblEstimatedTime.Text = "Fetching data now...", Nothing)
                mUIContext.Post(Sub(s) Me.lblRecordCount.Text = "(This may take a few minutes)", Nothing)

                ' This call blocks the worker, not the window, so the form keeps repainting and
                ' Cancel stays clickable while the query runs.
                Me.USDAData = mParticipantManager.GetUSDAData(Me.ServerName.Trim, Me.DatabaseName.Trim, Me.UserId.Trim, Me.Password.Trim)
                If Not Me.USDAData Is Nothing Then
                    ' The count text is built on the worker before posting, because the posted
                    ' lambda runs later, possibly after USDAData has been cleared.
                    Dim rows As String = Me.USDAData.Rows.Count.ToString & " rows"
                    mUIContext.Post(Sub(s) Me.lblEstimatedTime.Text = "Saving data to the file...", Nothing)
                    mUIContext.Post(Sub(s) Me.lblRecordCount.Text = rows, Nothing)
                    ProcessMembers()
                    mUIContext.Post(Sub(s) Me.lblEstimatedTime.Text = "Done.", Nothing)
                Else
                    mUIContext.Post(Sub(s) Me.lblEstimatedTime.Text = "ERROR: Nothing was returned.", Nothing)
                End If
                ' Releases the table once the file is written, so it is not kept while the form
                ' remains open.
                Me.USDAData = Nothing
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mUIContext.Post(Sub(s) Me.DialogResult = System.Windows.Forms.DialogResult.OK, Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Writes each row of USDAData as one line of fixed-width columns to mFileName, posting
    ''' progress after each row. When the loop ends it posts OK, or Cancel if mExit stopped it, and
    ''' it posts None for an empty table. GetUSDAData's Finally then posts OK again afterwards.
    ''' </summary>
    Private Sub ProcessMembers()

        Try
            Dim lContinue As Boolean = True
            ' Starts the timer that draws the percentage text over the progress bar on the UI
            ' thread.
            mUIContext.Post(Sub(s) Me.tmrPC20XX.Enabled = True, Nothing)

            If Me.USDAData.Rows.Count > 0 Then
                ' Copied into a local so the posted lambda uses this worker-side value and not a
                ' later read of the table.
                Dim count As Integer = Me.USDAData.Rows.Count
                mUIContext.Post(Sub(s) Me.prgPC20.Maximum = count, Nothing)
                mUIContext.Post(Sub(s) Me.prgPC20.Value = 0, Nothing)

                ' Creates the file or truncates an existing one; the writer's default encoding is
                ' UTF-8.
                Dim USDAFile As New StreamWriter(Me.mFileName)
                For Each row As DataRow In Me.USDAData.Rows
                    ' mExit is checked once per row, so a Cancel stops the file after the row
                    ' currently being written.
                    If Me.mExit Then
                        lContinue = False
                        Exit For
                    Else
                        mUIContext.Post(Sub(s) Me.prgPC20.Value += 1, Nothing)
                        ' PadLeft right-justifies each value in a field of the given width but
                        ' never cuts a longer value, so an overlong value pushes every later
                        ' column to the right. When nothing overflows, each line is 525 characters
                        ' plus the line break.
                        USDAFile.Write(row("FedStateCD").ToString.PadLeft(10))
                        USDAFile.Write(row("ServiceSiteID").ToString.PadLeft(3))
                        USDAFile.Write(row("CaseID").ToString.PadLeft(11))
                        USDAFile.Write(row("DateOfBirth").ToString.PadLeft(8))
                        ' The only left-justified field: PadRight puts the spaces after the value.
                        USDAFile.Write(row("RaceEthnicity").ToString.PadRight(6))
                        USDAFile.Write(row("CertCategory").ToString.PadLeft(1))
                        USDAFile.Write(row("ExpDateOfDeliv").ToString.PadLeft(8))
                        ' Literal runs of spaces keep those columns blank so the fields after them
                        ' stay in their fixed positions.
                        USDAFile.Write("  ")
                        USDAFile.Write(row("DateOfCert").ToString.PadLeft(8))
                        USDAFile.Write(row("GenderCode").ToString.PadLeft(1))
                        USDAFile.Write(row("RiskPriorityCode").ToString.PadLeft(1))
                        USDAFile.Write(row("TANF").ToString.PadLeft(1))
                        USDAFile.Write(row("SNAP").ToString.PadLeft(1))
                        USDAFile.Write(row("Medicaid").ToString.PadLeft(1))
                        USDAFile.Write(row("Migrant").ToString.PadLeft(1))
                        USDAFile.Write(row("NumInFamily").ToString.PadLeft(2))
                        USDAFile.Write(row("FamilyIncome").ToString.PadLeft(5))
                        USDAFile.Write(row("IncomePeriod").ToString.PadLeft(1))
                        USDAFile.Write(row("IncomeRange").ToString.PadLeft(2))
                        ' NutritionRisks is taken as a single 60-column string, however many risk
                        ' codes it holds.
                        USDAFile.Write(row("NutritionRisks").ToString.PadLeft(60))
                        USDAFile.Write(row("Hemoglobin").ToString.PadLeft(3))
                        USDAFile.Write(row("Hematocrit").ToString.PadLeft(3))
                        USDAFile.Write(row("DateOfBloodTest").ToString.PadLeft(8))
                        USDAFile.Write(row("WeightPounds").ToString.PadLeft(3))
                        USDAFile.Write(row("QtrLBs").ToString.PadLeft(1))
                        USDAFile.Write("      ")
                        USDAFile.Write(row("LengthInches").ToString.PadLeft(2))
                        USDAFile.Write(row("LengthEighths").ToString.PadLeft(1))
                        USDAFile.Write("    ")
                        USDAFile.Write(row("MeasurementDate").ToString.PadLeft(8))
                        USDAFile.Write(row("CurrentlyBF").ToString.PadLeft(1))
                        USDAFile.Write(row("EverBF").ToString.PadLeft(1))
                        USDAFile.Write(row("LenOfTimeBF").ToString.PadLeft(2))
                        USDAFile.Write(row("BFVerifiedDate").ToString.PadLeft(8))
                        ' 140 columns taken as one string, the same as GARVANEXFoodCodes at the
                        ' end of the line.
                        USDAFile.Write(row("FoodCodes").ToString.PadLeft(140))
                        USDAFile.Write(row("FoodPackageType").ToString.PadLeft(2))
                        USDAFile.Write(row("FirstCertEffDate").ToString.PadLeft(8))
                        USDAFile.Write(row("EducationLevel").ToString.PadLeft(2))
                        USDAFile.Write(row("HouseholdCount").ToString.PadLeft(2))
                        USDAFile.Write(row("LastPregEnd").ToString.PadLeft(8))
                        USDAFile.Write(row("NumberOfPregnancies").ToString.PadLeft(2))
                        USDAFile.Write(row("NumberLiveBirths").ToString.PadLeft(2))
                        USDAFile.Write(row("PrePregWeight").ToString.PadLeft(3))
                        USDAFile.Write(" ")
                        USDAFile.Write("      ")
                        USDAFile.Write(row("WeightGained").ToString.PadLeft(3))
                        USDAFile.Write(" ")
                        USDAFile.Write("      ")
                        USDAFile.Write(row("BabyBirthWeightLB").ToString.PadLeft(2))
                        USDAFile.Write(row("BabyBirthWeightOZ").ToString.PadLeft(2))
                        USDAFile.Write("    ")
                        USDAFile.Write(row("BabyBirthLengthIn").ToString.PadLeft(2))
                        USDAFile.Write(row("BabyBirthLength8s").ToString.PadLeft(1))
                        USDAFile.Write("   ")
                        USDAFile.Write(row("FDPIR").ToString.PadLeft(1))
                        USDAFile.Write(row("GARVANEXFoodCodes").ToString.PadLeft(140))
                        ' Ends the record with the writer's NewLine, which is a carriage return
                        ' and line feed on Windows.
                        USDAFile.WriteLine()

                    End If
                Next

                ' Close flushes the buffered lines; without it the end of the file could be lost.
                ' The Cancel path reaches here too, so a partial file is kept.
                USDAFile.Close()

                ' lContinue is False only when the loop was left through mExit.
                If lContinue Then
                    mUIContext.Post(Sub(s) Me.DialogResult = System.Windows.Forms.DialogResult.OK, Nothing)
                Else
                    mUIContext.Post(Sub(s) Me.DialogResult = System.Windows.Forms.DialogResult.Cancel, Nothing)
                End If
            Else
                mUIContext.Post(Sub(s) Me.DialogResult = System.Windows.Forms.DialogResult.None, Nothing)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the completion percentage centred on top of the progress bar, on a Graphics created
    ''' from the bar itself, so the next repaint of the bar can erase it. Called only from the timer
    ''' tick, so it runs on the UI thread.
    ''' </summary>
    Private Sub UpdateProgressBar()

        Dim mGraphic As System.Drawing.Graphics
        Dim mText As String
        Dim mFontSize As System.Drawing.SizeF
        Dim mX As Single
        Dim mY As Single

        Try
            ' Value 25 of Maximum 200 gives 0.125 * 100 = 12.5; CInt rounds halves to the even
            ' number, giving "12%".
            mText = CInt((Me.prgPC20.Value / Me.prgPC20.Maximum) * 100).ToString & "%"
            mGraphic = prgPC20.CreateGraphics

            ' Passing the bar width lets MeasureString wrap the text at that width, so its size is
            ' never wider than the bar.
            mFontSize = mGraphic.MeasureString(mText, _
                                               Me.prgPC20.Font, Me.prgPC20.Width)

            ' Half the bar minus half the text; for a 200-pixel bar and 30-pixel-wide text, mX =
            ' 100 - 15 = 85.
            mX = Me.prgPC20.Width / 2 - mFontSize.Width / 2
            mY = Me.prgPC20.Height / 2 - mFontSize.Height / 2

            mGraphic.DrawString(mText, _
                                Me.prgPC20.Font, _
                                Brushes.Black, mX, mY)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Shows the wait cursor while Initialize runs, including the modal dialogs it opens.
    ''' </summary>
    Private Sub frmGeneratePCFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Dim lComplete As Boolean

        Try
            Call Initialize()
            lComplete = True
        Catch ex As Exception
            Call HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default

            ' lComplete stays False only when Initialize threw, and then the form is disposed
            ' instead of being left half set up.
            If lComplete = False Then
                Call Me.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Sets mExit before aborting the worker, so the loop also sees the flag if it is still
    ''' running.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Dim lResourceManager As ResourceManager
        Try
            lResourceManager = New ResourceManager
            mExit = True
            Me.mThread.Abort()
        Catch ex As Exception
            Call HandleException(ex, Me.Text)
        Finally
            lResourceManager = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Each tick advances the bar by one in addition to the worker's per-row steps. Increment keeps
    ''' the value within Minimum and Maximum, so the bar stops at Maximum.
    ''' </summary>
    Private Sub tmrPC20XX_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPC20XX.Tick
        Try
            Me.prgPC20.Increment(1)
            Me.prgPC20.Refresh()
            UpdateProgressBar()

            ' The timer stops once the bar is full. If the bar never reaches Maximum, it keeps
            ' ticking until the form closes.
            If Me.prgPC20.Value = Me.prgPC20.Maximum Then
                Me.tmrPC20XX.Enabled = False
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

End Class
