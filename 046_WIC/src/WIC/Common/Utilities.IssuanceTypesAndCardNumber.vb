Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' The kinds of clinics a clinic report covers: those of one issuance type, or all clinics.
        ''' </summary>
        Public Enum ClinicIssuanceType
            DirectDistribution = Enums.IssuanceType.DirectDistribution
            ALL = -1
        End Enum

        ''' <summary>
        ''' The FOODINSTRUMENTITEMDETAIL transaction type an EBT void writes for its items (passed to
        ''' CheckProcess.SendEBTVoid): a void made to change the food issued takes the benefits back
        ''' from the card as recovered quantities (3).
        ''' </summary>
        Public Enum EBTVoidReplacementType
            FoodItemChangeVoid = 3
        End Enum

        ''' <summary>
        ''' The age on asOfDate of someone born on dateOfBirth as "years,months,days": whole years, the whole
        ''' months beyond them and the days beyond those months, e.g. born 1/10/2020, on 5/20/2023 "3,4,10".
        ''' </summary>
        Public Shared Function GetAge(ByVal dateOfBirth As Date, ByVal asOfDate As Date) As String
            Dim age As Age
            GetAge(dateOfBirth, asOfDate, age)
            Dim days As Integer = CInt((asOfDate.Date - dateOfBirth.Date.AddMonths(age.Years * 12 + age.Months)).TotalDays)
            Return age.Years.ToString() & "," & age.Months.ToString() & "," & days.ToString()
        End Function

        ''' <summary>
        ''' The date part of a date and time: 3/5/2024 14:30 gives 3/5/2024 00:00.
        ''' </summary>
        Public Shared Function FloorOfDate(ByVal value As Date) As Date
            Return value.Date
        End Function

        ''' <summary>
        ''' Stored text (line breaks kept as single line feeds, see CleanString) made ready for a text
        ''' box: every line break (LF, CR or CR LF) becomes CR LF. Nothing gives "".
        ''' </summary>
        Public Shared Function DisplayString(ByVal value As String) As String
            If value Is Nothing Then Return String.Empty
            Return value.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Replace(vbLf, vbCrLf)
        End Function

        ''' <summary>
        ''' Empties a combo box before it is bound again or disabled: no data source, no items, no
        ''' selection and no text.
        ''' </summary>
        Public Shared Sub ClearComboBox(ByVal control As System.Windows.Forms.ComboBox)
            If control Is Nothing Then Return
            control.DataSource = Nothing
            control.Items.Clear()
            control.SelectedIndex = -1
            control.Text = String.Empty
        End Sub

        ''' <summary>
        ''' The values (ValueMember) of the items selected in a list box, trimmed and joined with
        ''' commas, e.g. "P,B". Nothing when nothing is selected.
        ''' </summary>
        Public Shared Function GetSelectedValues(ByVal control As System.Windows.Forms.ListBox) As String
            If control Is Nothing OrElse control.SelectedItems.Count = 0 Then Return Nothing
            Dim values As New List(Of String)
            For Each item As Object In control.SelectedItems
                Dim value As Object
                If TypeOf item Is DRALENIA.BPDS.BusinessObject AndAlso Not String.IsNullOrEmpty(control.ValueMember) Then
                    value = CType(item, DRALENIA.BPDS.BusinessObject).GetValue(control.ValueMember)
                ElseIf TypeOf item Is DataRowView AndAlso Not String.IsNullOrEmpty(control.ValueMember) Then
                    value = CType(item, DataRowView).Item(control.ValueMember)
                ElseIf TypeOf item Is DataRow AndAlso Not String.IsNullOrEmpty(control.ValueMember) Then
                    value = CType(item, DataRow).Item(control.ValueMember)
                Else
                    value = control.GetItemText(item)
                End If
                If value IsNot Nothing AndAlso Not IsDBNull(value) Then values.Add(CStr(value).Trim())
            Next
            If values.Count = 0 Then Return Nothing
            Return String.Join(",", values.ToArray())
        End Function

        ''' <summary>
        ''' True when a card number (PAN) is all digits and its last digit is the Luhn (mod 10) check
        ''' digit of the others, e.g. "4111111111111111".
        ''' </summary>
        Public Shared Function IsValidCardNumber(ByVal cardNumber As String) As Boolean
            If String.IsNullOrEmpty(cardNumber) Then Return False
            Dim sum As Integer = 0
            Dim doubleIt As Boolean = False
            For index As Integer = cardNumber.Length - 1 To 0 Step -1
                Dim c As Char = cardNumber(index)
                If c < "0"c OrElse c > "9"c Then Return False
                Dim digit As Integer = AscW(c) - AscW("0"c)
                If doubleIt Then
                    digit *= 2
                    If digit > 9 Then digit -= 9
                End If
                sum += digit
                doubleIt = Not doubleIt
            Next
            Return sum Mod 10 = 0
        End Function

        ''' <summary>
        ''' Pattern for a MaskableTextBox that takes a whole number of at most maxLength digits; an
        ''' empty entry matches. GetIntegerPattern(3) is ^([0-9]{0,3})$.
        ''' </summary>
        Public Shared Function GetIntegerPattern(ByVal maxLength As Integer) As String
            Return "^([0-9]{0," & maxLength.ToString() & "})$"
        End Function

    End Class
End Namespace
