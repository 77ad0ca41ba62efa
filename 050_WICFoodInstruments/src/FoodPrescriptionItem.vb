' Represents one food line of a prescription: the food id and quantity, the keys it shares with
' its parent, an optional special-prescription window with physician name and verbal-reason flag,
' and a reason-code collection. UpdateFoodPrescriptionItem copies a SpecialRXInfo onto the line
' and reconciles its reason codes, stamping each with the line's keys. Verify(certEndDate) checks
' the window dates against each other and an optional end date, while the parameterless Verify
' adds nothing. SetPrescriptionDate keeps the line's date and its reasons' dates together.
Imports DRALENIA.BPDS
Imports WIC.Common

Public Class FoodPrescriptionItem
    Inherits BusinessObject

#Region "Table field declarations"

    Dim mStateWicId As String
    Dim mPhysicansName As String
    Dim mCreateUserId As String
    Dim mModifyUserId As String
    Dim mFoodItemId As Integer
    Dim mItemQuantity As Decimal
    Dim mPrescriptionDate As Date
    Dim mSpecialRxStartDate As Date
    Dim mSpecialRxEndDate As Date
    Dim mCreateDate As Date
    Dim mModifyDate As Date
    Dim mReasonCodes As FoodPrescriptionItemReasons
    Dim mReasonGivenVerbally As Boolean

#End Region

#Region "Constructors"
    Public Sub New()

        InitObject()

    End Sub

    ''' <summary>
    ''' InitObject runs before the assignments, so ItemQty goes through the ItemQuantity setter and
    ''' its FloorCent step.
    ''' </summary>
    Public Sub New(ByVal stateWicID As String _
            , ByVal FoodItemID As Integer _
            , ByVal prescriptionDate As Date _
            , ByVal ItemQty As Decimal)

        InitObject()

        Me.StateWicId = stateWicID
        Me.FoodItemId = FoodItemID
        Me.PrescriptionDate = prescriptionDate
        Me.ItemQuantity = ItemQty

    End Sub

#End Region

#Region "Properties"

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property

    Public Property PhysicansName() As String
        Get
            Return mPhysicansName
        End Get
        Set(ByVal value As String)
            mPhysicansName = value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property FoodItemId() As Integer
        Get
            Return mFoodItemId
        End Get
        Set(ByVal value As Integer)
            mFoodItemId = value
        End Set
    End Property

    Public Property ItemQuantity() As Decimal
        Get
            Return mItemQuantity
        End Get
        Set(ByVal value As Decimal)
            ' Every stored quantity goes through FloorCent, including constructor values, so the
            ' getter returns the adjusted value rather than the one assigned.
            mItemQuantity = value.FloorCent
        End Set
    End Property

    Public Property PrescriptionDate() As Date
        Get
            Return mPrescriptionDate
        End Get
        Set(ByVal value As Date)
            mPrescriptionDate = value
        End Set
    End Property

    Public Property SpecialRxStartDate() As Date
        Get
            Return mSpecialRxStartDate
        End Get
        Set(ByVal value As Date)
            mSpecialRxStartDate = value
        End Set
    End Property

    Public Property SpecialRxEndDate() As Date
        Get
            Return mSpecialRxEndDate
        End Get
        Set(ByVal value As Date)
            mSpecialRxEndDate = value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As Date)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As Date)
            mModifyDate = value
        End Set
    End Property

    Public Property ReasonGivenVerbally() As Boolean
        Get
            Return mReasonGivenVerbally
        End Get
        Set(ByVal value As Boolean)
            mReasonGivenVerbally = value
        End Set
    End Property

    Public Property ReasonCodes() As FoodPrescriptionItemReasons
        Get
            Return mReasonCodes
        End Get
        Set(ByVal value As FoodPrescriptionItemReasons)
            mReasonCodes = value
        End Set
    End Property

    ''' <summary>
    ''' True once a start date is set. The end date is not consulted, so a line with only a start
    ''' date still reports a special prescription.
    ''' </summary>
    Public ReadOnly Property HasSpecialRX() As Boolean
        Get
            If mSpecialRxStartDate > Date.MinValue Then Return True
            Return False
        End Get
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Loads the mappings and resets fields to empty, zero or Date.MinValue. mReasonCodes and
    ''' mReasonGivenVerbally are not reset here; the reason collection stays Nothing until assigned
    ''' or until UpdateFoodPrescriptionItem creates it.
    ''' </summary>
    Protected Overrides Sub InitObject()

        'Set the field mappings
        Me.FieldMappings = Mapping.FoodPrescriptionItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mStateWicId = ""
        mPhysicansName = ""
        mCreateUserId = ""
        mModifyUserId = ""
        mFoodItemId = 0
        mItemQuantity = New Decimal
        mPrescriptionDate = Date.MinValue
        mSpecialRxStartDate = Date.MinValue
        mSpecialRxEndDate = Date.MinValue
        mCreateDate = Date.MinValue
        mModifyDate = Date.MinValue

    End Sub

    Public Overrides Sub Verify()

    End Sub

    ''' <summary>
    ''' Clears BrokenRules, then requires all three dates, reporting each missing one against its
    ''' own field. The ordering checks run only when both window dates are set. A start one day
    ''' after the end adds a rule, and a start after certEndDate adds another. Passing Date.MinValue
    ''' as certEndDate skips that second test. Exceptions become a field error carrying their
    ''' message.
    ''' </summary>
    Public Overloads Sub Verify(ByVal certEndDate As Date)

        BrokenRules.Clear()

        Dim impRM As New ResourceManager

        Try
            ' Date field validations
            If PrescriptionDate = Date.MinValue Then
                BrokenRules.Add( _
                    Rule.LevelTypeEnum.FieldError _
                    , impRM.GetString(10032D).Replace("{Control Label}", "Effective Date") _
                    , "" _
                    , "EffectiveDate" _
                    )
            End If
            If SpecialRxStartDate = Date.MinValue Then
                BrokenRules.Add( _
                    Rule.LevelTypeEnum.FieldError _
                    , impRM.GetString(10032D).Replace("{Control Label}", "Start Date") _
                    , "" _
                    , "StartDate" _
                    )
            End If
            If SpecialRxEndDate = Date.MinValue Then
                BrokenRules.Add( _
                    Rule.LevelTypeEnum.FieldError _
                    , impRM.GetString(10032D).Replace("{Control Label}", "End Date") _
                    , "" _
                    , "EndDate" _
                    )
            End If

            If SpecialRxStartDate <> Date.MinValue And SpecialRxEndDate <> Date.MinValue Then
                If SpecialRxStartDate > SpecialRxEndDate Then
                    BrokenRules.Add( _
                            Rule.LevelTypeEnum.FieldError _
                             , impRM.GetString(10136D) _
                             , "" _
                             , "StartDate" _
                             )
                End If

                If certEndDate <> Date.MinValue AndAlso SpecialRxStartDate > certEndDate Then
                    BrokenRules.Add( _
                            Rule.LevelTypeEnum.FieldError _
                             , impRM.GetString(10137D) _
                             , "" _
                             , "StartDate" _
                             )
                End If
            End If

        Catch impException As Exception
            'catch all
            BrokenRules.Add( _
                           Rule.LevelTypeEnum.FieldError _
                           , impException.Message _
                           , "" _
                           , "" _
                           )

        Finally
            impRM = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' The "0.##" format shows whole numbers without decimals and fractions to at most two places.
    ''' For example, 2.5 gives "2.5 - " followed by FInfo's description for FoodItemId. FInfo must
    ''' not be Nothing.
    ''' </summary>
    Public Function GetDescription(ByVal FInfo As FoodInfo) As String
        Dim buffer As New System.Text.StringBuilder
        buffer.Append(ItemQuantity.ToString("0.##"))
        buffer.Append(" - ")
        buffer.Append(FInfo.FoodItemDescription(FoodItemId))
        Return buffer.ToString
    End Function

    ''' <summary>
    ''' Both dates are printed unconditionally, so an unset date appears as Date.MinValue in the
    ''' same pattern.
    ''' </summary>
    Public Function SpecialDateFormat() As String
        Dim buffer As New System.Text.StringBuilder
        buffer.Append("SPECIAL RX: ")
        buffer.Append(SpecialRxStartDate.ToString("MM/dd/yyyy"))
        buffer.Append(" - ")
        buffer.Append(SpecialRxEndDate.ToString("MM/dd/yyyy"))
        Return buffer.ToString
    End Function

    ''' <summary>
    ''' Does nothing when srx is Nothing or has no start date. Otherwise it makes this line's reason
    ''' codes match srx. With current codes A and B and incoming B and C, A is deleted, B is
    ''' restamped and C is added. Missing or empty incoming codes delete every current code. The
    ''' window dates, verbal flag and physician name are copied last.
    ''' </summary>
    Public Sub UpdateFoodPrescriptionItem(ByVal srx As SpecialRXInfo)
        If Not (srx Is Nothing) Then
            If srx.StartDate = Date.MinValue Then Exit Sub

            If Me.ReasonCodes Is Nothing Then Me.ReasonCodes = New FoodPrescriptionItemReasons

            ' Get the list of reason codes
            Dim codeList As New List(Of String)
            If (srx.ReasonCodes IsNot Nothing) AndAlso srx.ReasonCodes.Count > 0 Then
                For Each rxReason As FoodPrescriptionItemReason In srx.ReasonCodes
                    codeList.Add(rxReason.ReasonCode)
                Next
            End If
            ' This snapshot is taken before any deletes or adds, so the add loop compares against
            ' the codes present on entry. A code listed twice in srx and absent before is
            ' therefore added twice.
            Dim currentcodeList As New List(Of String)
            For Each rxReason As FoodPrescriptionItemReason In Me.ReasonCodes
                currentcodeList.Add(rxReason.ReasonCode)
            Next

            ' Delete assigned reason codes that are no longer listed
            For i As Integer = Me.ReasonCodes.Count - 1 To 0 Step -1
                Dim xRsn As FoodPrescriptionItemReason = Me.ReasonCodes.Item(i)
                If Not codeList.Contains(xRsn.ReasonCode) Then
                    Me.ReasonCodes.Delete(i)
                Else
                    ' Kept codes are restamped so they carry the line's current keys even if those
                    ' changed after the code was created.
                    xRsn.FoodItemId = FoodItemId
                    xRsn.StateWicId = StateWicId
                    xRsn.PrescriptionDate = PrescriptionDate
                End If
            Next

            ' Add missing codes
            For Each xCode As String In codeList
                If Not currentcodeList.Contains(xCode) Then
                    Dim newReasonCode As New FoodPrescriptionItemReason
                    newReasonCode.FoodItemId = FoodItemId
                    newReasonCode.StateWicId = StateWicId
                    newReasonCode.PrescriptionDate = PrescriptionDate
                    newReasonCode.ReasonCode = xCode
                    Me.ReasonCodes.Add(newReasonCode)
                End If
            Next xCode

            ' Update the rest of the fields
            SpecialRxStartDate = srx.StartDate
            SpecialRxEndDate = srx.EndDate
            ReasonGivenVerbally = srx.ReasonGivenVerbally
            PhysicansName = srx.PhysicansName
        End If
    End Sub

    ''' <summary>
    ''' Sets the line's date and copies it into each reason code, so the keys agree after the parent
    ''' prescription's date moves.
    ''' </summary>
    Public Sub SetPrescriptionDate(ByVal dt As Date)
        PrescriptionDate = dt
        If Not (ReasonCodes Is Nothing) Then
            For Each item As FoodPrescriptionItemReason In ReasonCodes
                item.PrescriptionDate = dt
            Next
        End If

    End Sub

#End Region

End Class
