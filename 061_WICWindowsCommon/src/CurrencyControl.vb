' Currency editor whose input mask and display format follow two designer properties:
' NumberOfDollarDigits rebuilds both from scratch, and SuppressZero swaps the last four format
' characters between "0.00" and "#.##". The digit rebuild reads the suppress flag, so the two
' properties may be set in either order. MaskInput and FormatString are hidden from the property
' grid so that these two properties drive them.
Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinMaskedEdit

Public Class CurrencyControl
    Inherits Infragistics.Win.UltraWinEditors.UltraCurrencyEditor

    ''' <summary>
    ''' Property-grid converter that offers 1 to 12 as an exclusive dropdown for
    ''' NumberOfDollarDigits; code may still assign any number.
    ''' </summary>
    Public Class DollarDigitsList
        Inherits System.ComponentModel.Int32Converter

        Private _vals() As Int32 = {1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12}

        Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
            Return True
        End Function

        Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
            Return New System.ComponentModel.TypeConverter.StandardValuesCollection(_vals)
        End Function

        Public Overrides Function GetStandardValuesExclusive(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
            Return True
        End Function
    End Class

    Private mNumberOfDollarDigits As Integer = 6
    Private mSuppressZero As Boolean = False

    <DefaultValue(False), _
    ComponentModel.Browsable(True), _
    Description("$0.00 will display as a blank."), _
    Category("Behavior")> _
    Public Property SuppressZero() As Boolean
        Get
            Return mSuppressZero
        End Get
        Set(ByVal value As Boolean)
            mSuppressZero = value

            Dim other As String
            Dim szFormat As String = Me.FormatString
            ' A format shorter than four characters is left alone and only the flag changes.
            ' Example: "$###,##0.00" becomes "$###,###.##" when set, and clearing the flag
            ' restores "$###,##0.00".
            If szFormat.Length >= 4 Then
                Dim end4 As String = Strings.Right(szFormat, 4)
                other = Strings.Left(szFormat, szFormat.Length - 4)
                If value Then
                    Me.FormatString = other & "#.##"
                Else
                    Me.FormatString = other & "0.00"
                End If
            End If
        End Set
    End Property

    <System.ComponentModel.DefaultValue(6), _
    TypeConverter(GetType(DollarDigitsList)), _
    Category("Behavior"), _
    Description("Number of digits to left of decimal"), _
    ComponentModel.Browsable(True)> _
    Public Property NumberOfDollarDigits() As Integer
        Get
            Return mNumberOfDollarDigits
        End Get
        Set(ByVal Value As Integer)
            ' Setting the current count again does nothing. The loop prepends one digit per pass,
            ' and a comma before every third digit only when more digits follow. Example, Value 6:
            ' "n.nn" grows to "nnn.nn", gains a comma, and ends as "nnn,nnn.nn", giving
            ' "$nnn,nnn.nn" and "$###,##0.00", the constructor's values. Value 1 or less skips the
            ' loop and gives "$n.nn".
            If mNumberOfDollarDigits = Value Then Return

            Dim Mask As String = "n.nn"
            Dim FS As String = "0.00"
            If mSuppressZero Then FS = "#.##"
            For i As Integer = 2 To Value
                Mask = "n" & Mask
                FS = "#" & FS
                If i < Value Then
                    If i Mod 3 = 0 Then
                        Mask = "," & Mask
                        FS = "," & FS
                    End If
                End If
            Next
            Me.MaskInput = "$" & Mask
            Me.FormatString = "$" & FS
            mNumberOfDollarDigits = Value
        End Set
    End Property

    <ComponentModel.Browsable(False)> _
    Public Overrides Property MaskInput() As String
        Get
            Return MyBase.MaskInput
        End Get
        Set(ByVal value As String)
            MyBase.MaskInput = value
        End Set
    End Property

    <ComponentModel.Browsable(False)> _
    Public Property FormatString() As String
        Get
            Return MyBase.FormatString
        End Get
        Set(ByVal Value As String)
            MyBase.FormatString = Value
        End Set
    End Property

    ''' <summary>
    ''' These match the six-digit result of NumberOfDollarDigits, whose field starts at 6.
    ''' </summary>
    Public Sub New()
        MaskInput = "$nnn,nnn.nn"
        FormatString = "$###,##0.00"
        Me.TabNavigation = MaskedEditTabNavigation.NextControl
    End Sub

    ''' <summary>
    ''' Selecting all on focus means typing replaces the whole amount.
    ''' </summary>
    Private Sub CurrencyControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        SelectAll()
    End Sub
End Class
