Imports System.Text
Imports Microsoft.VisualBasic

''' <summary>
''' Typed collection of County objects. The indexer throws InvalidCastException on any other
''' element type.
''' </summary>
Public Class Counties
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Overloads Default ReadOnly Property Item(ByVal index As Integer) As County
        Get
            Return DirectCast(MyBase.Item(index), County)
        End Get
    End Property

    ''' <summary>
    ''' Joins county names with commas and no spaces. An empty collection returns "".
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim lCounties As New StringBuilder

        For Each lCounty As County In Me
            lCounties.Append(lCounty.Name)

            ' With a single county no comma is added; with more, the comma after the last name
            ' is removed once the loop ends.
            If Me.Count > 1 Then
                lCounties.Append(",")
            End If
        Next

        If Me.Count > 1 Then
            lCounties.Length -= 1
        End If

        Return lCounties.ToString()
    End Function
End Class
