Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache
Imports DRALENIA.BPDS.Base

Public Class Violations
    Inherits BusinessObjectCollection

    '** This methods gets a Violation from the collection
    Default Public Shadows Property Item(ByVal Index As Integer) As Violation
        Get
            Return CType(MyBase.Item(Index), Violation)
        End Get

        Set(ByVal Value As Violation)
            MyBase.Item(Index) = Value
        End Set
    End Property
    ''' <summary>
    ''' Linear scan that returns the first item whose ViolationTypeCode equals the argument, or
    ''' Nothing when none matches. A Nothing argument matches an empty code, since VB string
    ''' equality treats Nothing as "".
    ''' </summary>
    Public Function GetViolationByTypeCode(ByVal ViolationTypeCode As String) As Violation
        Dim localObject As Violation = Nothing
        Dim oAnItem As Violation
        For Each oAnItem In Me
            'NOTE: THE IF/THEN VALUE CAN BE CHANGED TO WHATEVER MATCHES UP THE OBJECT YOU ARE SEARCHING FOR
            If oAnItem.ViolationTypeCode = ViolationTypeCode Then
                localObject = oAnItem
                Exit For
            End If
        Next oAnItem

        Return localObject
    End Function
End Class
