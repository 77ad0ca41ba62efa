' Maps a label type to how many labels fit on one sheet. The enum gives three distinct values plus
' many alias names, and GetMaxLablesPerSheet turns a value into the matching per-sheet constant.
Namespace WIC.Common
Public Class AddressLabelSettings

#Region " Avery Labels: Maximum of Labels per Page "
    'Based on www.onlinelabels.com
    Private Const Avery4013 As Integer = 10
    Private Const Avery5160 As Integer = 30
    Private Const Avery5163 As Integer = 10

    'Enum for Label Type.  When adding new types, please update 
    'lteLabelTypeEnumType and the values in GetMaxLabelsPerSheet
    Public Enum lteLabelTypeEnumType As Integer
        ''' <summary>
        ''' Only these three members have distinct values, and each alias below names one of them,
        ''' so every alias carries 1, 2 or 3.
        ''' </summary>
        Avery4013 = 1
        Avery5160 = 2
        Avery5163 = 3
        ImageWriter = Avery4013
        Label5160 = Avery5160
        Label5163 = Avery5163
        _4013 = Avery4013
        LabelImageWriter = Avery4013
        _5160 = Avery5160
        _5163 = Avery5163
        ImageWriter2225 = Avery4013
        ImageWriter3110 = Avery4013
        ImageWriter5160Labels = Avery5160
        ImageWriter5163Labels = Avery5163
        OtherLabels = Avery4013
        Labels5160 = Avery5160
        Labels5163 = Avery5163
        bplt3_3_8thRegularLetter = Avery4013
        bplt1_2752X1hOneAcrossTwoDown = Avery5160
        bplt1_1_3rdOnePerPage = Avery5163
        Type5160 = Avery5160
        Type5163 = Avery5163
        lteImageWriterLabel = Avery4013
        lte5160Label = Avery5160
        lte5163Label = Avery5163
    End Enum

    'Returns the maximum label count per sheet for a label type 
    'Based on www.onlinelabels.com
    Public Function GetMaxLablesPerSheet(ByVal labelType As AddressLabelSettings.lteLabelTypeEnumType) As Integer
        ' Here the bare names in each Return are the class constants, not the enum members, so an
        ' alias works too: Type5160 has value 2, matches the Avery5160 case and returns 30. A
        ' value outside 1 to 3 matches no case, and the function returns Integer's default, 0.
        Select Case labelType
            Case lteLabelTypeEnumType.Avery4013
                Return Avery4013

            Case lteLabelTypeEnumType.Avery5160
                Return Avery5160

            Case lteLabelTypeEnumType.Avery5163
                Return Avery5163

        End Select
    End Function

#End Region

End Class
End Namespace
