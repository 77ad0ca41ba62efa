Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>The name of the property a lambda reads, e.g. GetPropertyName(Function() item.Description) gives "Description".</summary>
        Public Shared Function GetPropertyName(Of T)(ByVal propertyExpression As System.Linq.Expressions.Expression(Of Func(Of T))) As String
            Dim body As System.Linq.Expressions.Expression = propertyExpression.Body
            If TypeOf body Is System.Linq.Expressions.UnaryExpression Then body = CType(body, System.Linq.Expressions.UnaryExpression).Operand
            Return CType(body, System.Linq.Expressions.MemberExpression).Member.Name
        End Function

        ''' <summary>Binds a list or combo box to a data source with the given display and value members.</summary>
        Public Shared Sub BindListControl(ByVal control As System.Windows.Forms.ListControl, ByVal dataSource As Object, ByVal displayMember As String, ByVal valueMember As String)
            control.DataSource = Nothing
            control.DisplayMember = displayMember
            control.ValueMember = valueMember
            control.DataSource = dataSource
        End Sub

        ''' <summary>
        ''' Every stored form of a typed id: the input as typed, and its digits after the prefix without leading pad
        ''' characters, then padded one character at a time up to maxLength (prefix included).
        ''' </summary>
        Public Shared Function PermuteString(ByVal input As String, ByVal prefix As String, ByVal padChar As String, ByVal maxLength As Integer) As List(Of String)
            Dim forms As New List(Of String)
            If input Is Nothing Then input = ""
            forms.Add(input)
            Dim lead As String = ""
            Dim body As String = input
            If prefix.Length > 0 AndAlso input.StartsWith(prefix) Then
                lead = prefix
                body = input.Substring(prefix.Length)
            End If
            Dim core As String = body.TrimStart(padChar.Chars(0))
            For length As Integer = Math.Max(core.Length, 1) To maxLength - lead.Length
                Dim form As String = lead & core.PadLeft(length, padChar.Chars(0))
                If Not forms.Contains(form) Then forms.Add(form)
            Next
            Return forms
        End Function

        ''' <summary>The values quoted for a SQL or DataView IN list: 'a','b'.</summary>
        Public Shared Function BuildStringFilter(ByVal values As List(Of String)) As String
            Return String.Join(",", values.Select(Function(v) "'" & v.Replace("'", "''") & "'").ToArray())
        End Function

    End Class

End Namespace
