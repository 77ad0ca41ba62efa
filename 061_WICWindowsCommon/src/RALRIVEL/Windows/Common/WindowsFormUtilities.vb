Imports WIC.Windows.Common
Imports RALRIVEL.ServiceAgents
Imports RALRIVEL.LocalCache

Namespace Global.WIC.Windows.Common
Public Class WindowsFormUtilities

#Region " Methods "

    ''' <summary>
    ''' With no visible controls, nothing moves. Hidden controls keep their place and take no room.
    ''' </summary>
    Public Shared Sub SpaceControlsEvenly(ByVal RootCtl As Control)
        Dim vbc As Integer = 0              ' visible control count
        Dim trw As Integer = 0              ' total room width
        Dim sll As New Collections.Generic.SortedList(Of Integer, Control)
        For Each ctl As Control In RootCtl.Controls
            If ctl.Visible Then                         ' this control cares only about visible controls
                vbc += 1                                ' increment the visible control count
                trw += ctl.Width                        ' increment the total width by total width of all the controls
                ' Sorting by Left keeps the current left-to-right order. Two visible controls with
                ' the same Left make Add throw.
                sll.Add(ctl.Left, ctl)                  ' put this control into the sorted list
            End If
        Next
        ' Gaps are equal before, between and after the controls. For example, width 500 and two
        ' 100-wide controls give 300 / 3 = 100, so the lefts are 100 and 300.
        Dim pal As Integer = (RootCtl.Width - trw) / (vbc + 1)      ' equal spacing of container
        Dim cll As Integer = 0                                      ' current left location
        For Each ctl As Control In sll.Values                       ' go through visible controls 
            cll += pal                                              ' increment current left location
            ctl.Left = cll                                          ' set left location to current position
            cll += ctl.Width                                        ' increment location by the width of control
            ' Each control is centred vertically in the container.
            ctl.Top = (RootCtl.Height - ctl.Height) / 2
        Next
    End Sub
    ''' <summary>
    ''' KeyPress handler for a year box. A digit is refused once four characters are already
    ''' entered outside the selection it replaces, and backspace is always allowed.
    ''' </summary>
    Public Shared Sub ValidateNumericUpDownYear(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim NumericUpDownYear As NumericUpDown = CType(sender, NumericUpDown)
        ' Whether a non-digit key is accepted is left to IsNumericCharacter.
        If Not IsNumeric(e.KeyChar) Then
            e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
        ElseIf Asc(e.KeyChar) <> Keys.Back Then
            'good ole 3 for length, less the selected text that the digit replaces
            e.Handled = NumericUpDownYear.Text.Length - NumericUpDownYear.Controls.OfType(Of TextBoxBase)().Sum(Function(box) box.SelectionLength) > 3
        End If
    End Sub
    ''' <summary>
    ''' Builds the first day of the next month and steps back one day. For example, any December
    ''' date gives January 1 of the next year, then December 31.
    ''' </summary>
    Public Shared Function GetLastDayofMonth(ByVal EndMonthStartingDate As Date) As Date
        Dim endingMonth As String = DatePart(DateInterval.Month, _
            DateAdd(DateInterval.Month, 1, EndMonthStartingDate)).ToString  ' Get the month following the starting month
        Dim endingMonthYear As String = DatePart(DateInterval.Year, _
             DateAdd(DateInterval.Month, 1, EndMonthStartingDate)).ToString ' Get the year of the following month
        Return DateAdd(DateInterval.Day, -1, New Date(CInt(endingMonthYear), CInt(endingMonth), 1)) 'get the last day of the ending month
    End Function

    ''' <summary>
    ''' Logging must not stop the message from showing. A failed log call just leaves out the
    ''' reference number.
    ''' </summary>
    Public Shared Sub DisplayErrorMessage(ByVal ex As Exception, ByVal TitleText As String)
        Dim ErrorMessage As String = ex.Message
        Try
            Dim ErrorReferenceNumber As Integer = ServiceAgents.Instance.SystemServicesAgent.SaveExceptionLog(New WIC.Common.ExceptionLog(ex))
            ' The reference number is shown only when the log call returns a positive id.
            If ErrorReferenceNumber > 0 Then
                ErrorMessage &= ControlChars.NewLine & ControlChars.NewLine & ControlChars.NewLine & "Reference Number: " & ErrorReferenceNumber
            End If
        Catch ex2 As Exception
            'Ignore error creating error message.
        End Try
        MsgBox(ErrorMessage, MsgBoxStyle.Exclamation, TitleText)
    End Sub
    Public Shared Sub HandleWebException(ByVal WebEx As System.Net.WebException, ByVal TitleText As String)
        Try
            ' The message text is searched for 404 or 503. Any other web error goes to the general
            ' startup handler.
            If WebEx.Message.ToString.IndexOf("404") >= 0 Or _
              WebEx.Message.ToString.IndexOf("503") >= 0 Then
                'This means a remote web server is down.
                'We'll have to determine if the state uses the central server or not and then
                'try to provide a solution if possible
                If WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers Then
                    MsgBox("Connection to the state central server has been lost." & _
                        ControlChars.NewLine & _
                        "Please contact your supervisor about switching to the local MIMETO server.", _
                        MsgBoxStyle.Information, TitleText)
                Else
                    MsgBox("Connection to the state central server has been lost.", _
                        MsgBoxStyle.Information, TitleText)
                End If
            Else
                WIC.Common.Utilities.HandleStartupException(WebEx, TitleText)
            End If

        Catch ex As Exception
            ' Any failure while reporting falls back to the bare message, so this handler itself
            ' does not throw.
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Shared Sub HandleSQLException(ByVal SqlEx As System.Data.SqlClient.SqlException, ByVal TitleText As String)
        Try
            ' Only a timeout while local MIMETO servers are in use gets the local-server message.
            If SqlEx.Message.ToUpper.Contains("TIMEOUT") AndAlso WIC.LocalCache.BusinessRules.TheStateUsesLocalMIMETOServers Then
                MsgBox("Connection to the local MIMETO server has been lost." & _
                    ControlChars.NewLine & _
                    "Please contact your supervisor about getting the local MIMETO server running.", _
                    MsgBoxStyle.Information, TitleText)
            Else
                WIC.Common.Utilities.HandleStartupException(SqlEx, TitleText)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' An empty or missing type list means every control. The children are always visited, even
    ''' when the parent is skipped.
    ''' </summary>
    Public Shared Sub SetPropertyRecursively(ByVal ctl As Control, ByVal PropertyName As String, ByVal PropertyValue As Object, ParamArray TypesToInclude() As Type)
        If ctl Is Nothing Then Return

        Dim DoSetProperty As Boolean = True
        If Not TypesToInclude Is Nothing AndAlso TypesToInclude.Count > 0 Then
            DoSetProperty = False
            For Each t As Type In TypesToInclude
                If t.IsAssignableFrom(ctl.GetType) Then
                    DoSetProperty = True
                    Exit For
                End If
            Next
        End If
        If DoSetProperty Then
            ' The name is matched ignoring case. Controls without a matching property are silently
            ' skipped.
            Dim pi As System.Reflection.PropertyInfo = ctl.GetType.GetProperty(PropertyName, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Static Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.SetProperty)
            If pi IsNot Nothing Then
                ' ChangeType throws when the value cannot convert to the property's type.
                Dim ConvertedValue As Object = Convert.ChangeType(PropertyValue, pi.PropertyType)
                pi.SetValue(ctl, ConvertedValue, Nothing)
            End If
        End If

        For Each c As Control In ctl.Controls
            SetPropertyRecursively(c, PropertyName, PropertyValue, TypesToInclude)
        Next
    End Sub

#End Region

End Class
End Namespace
