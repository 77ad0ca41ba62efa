Namespace WIC.Common

    Partial Public Class Utilities

#Region " Key filters "

        ''' <summary>
        ''' Key filter for the punctuation free text and names take besides letters and digits: True
        ''' for a control key (below 32, e.g. backspace), a space, an apostrophe, a hyphen or a period.
        ''' </summary>
        Public Shared Function IsSpecialCharacters(ByVal keyAscii As Integer) As Boolean
            Select Case keyAscii
                Case 0 To 31, 32, 39, 45, 46
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' Key filter for letters: True for an ASCII letter or backspace.
        ''' </summary>
        Public Shared Function IsAlphaCharacter(ByVal keyAscii As Integer) As Boolean
            Select Case keyAscii
                Case 8, 65 To 90, 97 To 122
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' Key filter for street addresses: the keys IsSpecialChar accepts (letters, digits, space,
        ''' '#', '&amp;', apostrophe, comma, hyphen, period, slash, backspace).
        ''' </summary>
        Public Shared Function IsAddressValid(ByVal keyAscii As Integer) As Boolean
            Return IsSpecialChar(keyAscii)
        End Function

        ''' <summary>
        ''' Key filter for city names: the keys IsNameValid accepts (letters, space, apostrophe,
        ''' hyphen, period, backspace).
        ''' </summary>
        Public Shared Function IsCityValid(ByVal keyAscii As Integer) As Boolean
            Return IsNameValid(keyAscii)
        End Function

#End Region

#Region " Display "

        ''' <summary>
        ''' A participant's name as "First M. Last": the middle initial followed by a period, blank
        ''' parts left out, e.g. ("Ann", "B", "Lee") gives "Ann B. Lee" and ("Ann", "", "Lee") "Ann Lee".
        ''' </summary>
        Public Shared Function BuildParticipantNameWithPeriod(ByVal firstName As String, ByVal middleInitial As String, ByVal lastName As String) As String
            Dim middle As String = If(middleInitial Is Nothing, String.Empty, middleInitial.Trim)
            If middle.Length > 0 AndAlso Not middle.EndsWith(".") Then middle &= "."
            Return FormatPersonName(firstName, middle, lastName)
        End Function

        ''' <summary>
        ''' Text of several lines shown on one grid line: each line break (CR LF, CR or LF) becomes a
        ''' space.
        ''' </summary>
        Public Shared Function DisplayStringForDataGrid(ByVal value As String) As String
            If value Is Nothing Then Return String.Empty
            Return value.Replace(vbCrLf, " ").Replace(vbCr, " ").Replace(vbLf, " ")
        End Function

#End Region

#Region " Controls "

        ''' <summary>
        ''' True while the control (or the form or control holding it) is being edited in the
        ''' designer, so no data is loaded.
        ''' </summary>
        Public Shared Function DesignMode(ByVal control As System.Windows.Forms.Control) As Boolean
            If System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Designtime Then Return True
            Dim current As System.Windows.Forms.Control = control
            Do While current IsNot Nothing
                If current.Site IsNot Nothing AndAlso current.Site.DesignMode Then Return True
                current = current.Parent
            Loop
            Return False
        End Function

        ''' <summary>
        ''' Binds a combo box to a list: display member shown, value member as SelectedValue.
        ''' </summary>
        Public Shared Sub BindComboBox(ByVal comboBox As System.Windows.Forms.ComboBox, ByVal dataSource As Object, ByVal displayMember As String, ByVal valueMember As String)
            BindListControl(comboBox, dataSource, displayMember, valueMember)
        End Sub

        ''' <summary>
        ''' Selects the item whose value (its value member, or the item itself when unbound) reads as
        ''' the given value; with no such item nothing is selected.
        ''' </summary>
        Public Shared Sub SetComboBoxValue(ByVal comboBox As System.Windows.Forms.ComboBox, ByVal value As Object)
            Dim wanted As String = Convert.ToString(value).Trim
            For index As Integer = 0 To comboBox.Items.Count - 1
                Dim itemValue As Object = comboBox.Items(index)
                If Not String.IsNullOrEmpty(comboBox.ValueMember) Then
                    Dim member As System.ComponentModel.PropertyDescriptor = System.ComponentModel.TypeDescriptor.GetProperties(itemValue).Find(comboBox.ValueMember, True)
                    If member IsNot Nothing Then itemValue = member.GetValue(itemValue)
                End If
                If String.Equals(Convert.ToString(itemValue).Trim, wanted, StringComparison.OrdinalIgnoreCase) Then
                    comboBox.SelectedIndex = index
                    Exit Sub
                End If
            Next
            comboBox.SelectedIndex = -1
        End Sub

        ''' <summary>
        ''' Empties a grid: its data source is let go and its rows removed.
        ''' </summary>
        Public Shared Sub ClearDataGridView(ByVal grid As System.Windows.Forms.DataGridView)
            grid.DataSource = Nothing
            grid.Rows.Clear()
        End Sub

#End Region

#Region " Files "

        ''' <summary>
        ''' The user's temporary folder; with create set, made first when it is missing.
        ''' </summary>
        Public Shared Function GetTemporaryDirectory(ByVal create As Boolean) As String
            Dim folder As String = System.IO.Path.GetTempPath()
            If create AndAlso Not System.IO.Directory.Exists(folder) Then
                System.IO.Directory.CreateDirectory(folder)
            End If
            Return folder
        End Function

#End Region

    End Class

End Namespace
