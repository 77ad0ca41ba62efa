' Holds one row of the average participants per formula type report and builds it from a DataRow.
' FromDataRow starts from a new item with default values and copies only the columns that exist in
' the row's table and are not DBNull. It converts text columns with CStr, the average with CDec
' and the month counts with CInt. The properties are plain get/set pairs over the private fields,
' with no checks. InitObject and Verify are empty overrides, so an item carries whatever values
' the query returned.
Imports DRALENIA.BPDS

Namespace Global.WIC.FoodInstruments

    ''' <summary>
    ''' One formula's row of the average participants per formula type report: the participants
    ''' issued the formula in each of up to twelve months, their average, and the clinic and agency
    ''' (blank or a total label for agency and state totals). Filled from the columns the report
    ''' query returns (FORMULA, AVERAGEPARTICIPANTS, FIRSTMONTH ... TWELVEMONTH, ClinicID, ClinicName,
    ''' AGENCYID, AGENCYNAME).
    ''' </summary>
    Public Class AverageParticipantsPerFormulaItem
        Inherits BusinessObject

        ''' <summary>
        ''' Each field keeps its type default when FromDataRow finds no usable column: Nothing for
        ''' the strings and 0 for the numbers.
        ''' </summary>
        Private mFormulaName As String
        ''' <summary>
        ''' Decimal, unlike the Integer month counts, so a fractional average such as 10.5 is kept
        ''' as it is.
        ''' </summary>
        Private mAverageParticipants As Decimal
        ''' <summary>
        ''' A month whose column is missing or null stays at 0. Zero here can therefore mean either
        ''' no participants or no data for that month.
        ''' </summary>
        Private mFirstMonthParticipants As Integer
        Private mSecondMonthParticipants As Integer
        Private mThirdMonthParticipants As Integer
        Private mFourthMonthParticipants As Integer
        Private mFifthMonthParticipants As Integer
        Private mSixMonthParticipants As Integer
        Private mSevenMonthParticipants As Integer
        Private mEighthMonthParticipants As Integer
        Private mNinethMonthParticipants As Integer
        Private mTenthMonthParticipants As Integer
        Private mElevenMonthParticipants As Integer
        Private mTwelvethMonthParticipants As Integer
        ''' <summary>
        ''' The identifiers are kept as strings. A null column leaves them Nothing, not an empty
        ''' string.
        ''' </summary>
        Private mClinicID As String
        Private mClinicName As String
        Private mAgencyID As String
        Private mAgencyName As String

        Public Property FormulaName() As String
            Get
                Return mFormulaName
            End Get
            Set(ByVal Value As String)
                mFormulaName = Value
            End Set
        End Property

        ''' <summary>
        ''' It is set from the AVERAGEPARTICIPANTS column. Nothing here recomputes it from the
        ''' twelve month counts.
        ''' </summary>
        Public Property AverageParticipants() As Decimal
            Get
                Return mAverageParticipants
            End Get
            Set(ByVal Value As Decimal)
                mAverageParticipants = Value
            End Set
        End Property

        Public Property FirstMonthParticipants() As Integer
            Get
                Return mFirstMonthParticipants
            End Get
            Set(ByVal Value As Integer)
                mFirstMonthParticipants = Value
            End Set
        End Property

        Public Property SecondMonthParticipants() As Integer
            Get
                Return mSecondMonthParticipants
            End Get
            Set(ByVal Value As Integer)
                mSecondMonthParticipants = Value
            End Set
        End Property

        Public Property ThirdMonthParticipants() As Integer
            Get
                Return mThirdMonthParticipants
            End Get
            Set(ByVal Value As Integer)
                mThirdMonthParticipants = Value
            End Set
        End Property

        Public Property FourthMonthParticipants() As Integer
            Get
                Return mFourthMonthParticipants
            End Get
            Set(ByVal Value As Integer)
                mFourthMonthParticipants = Value
            End Set
        End Property

        Public Property FifthMonthParticipants() As Integer
            Get
                Return mFifthMonthParticipants
            End Get
            Set(ByVal Value As Integer)
                mFifthMonthParticipants = Value
            End Set
        End Property

        ''' <summary>
        ''' It is filled from the SIXTHMONTH column. The property names do not always match the
        ''' query's column names.
        ''' </summary>
        Public Property SixMonthParticipants() As Integer
            Get
                Return mSixMonthParticipants
            End Get
            Set(ByVal Value As Integer)
                mSixMonthParticipants = Value
            End Set
        End Property

        Public Property SevenMonthParticipants() As Integer
            Get
                Return mSevenMonthParticipants
            End Get
            Set(ByVal Value As Integer)
                mSevenMonthParticipants = Value
            End Set
        End Property

        ''' <summary>
        ''' It is filled from EIGHTMONTH, which is spelt without the H.
        ''' </summary>
        Public Property EighthMonthParticipants() As Integer
            Get
                Return mEighthMonthParticipants
            End Get
            Set(ByVal Value As Integer)
                mEighthMonthParticipants = Value
            End Set
        End Property

        Public Property NinethMonthParticipants() As Integer
            Get
                Return mNinethMonthParticipants
            End Get
            Set(ByVal Value As Integer)
                mNinethMonthParticipants = Value
            End Set
        End Property

        Public Property TenthMonthParticipants() As Integer
            Get
                Return mTenthMonthParticipants
            End Get
            Set(ByVal Value As Integer)
                mTenthMonthParticipants = Value
            End Set
        End Property

        ''' <summary>
        ''' It is filled from the ELEVENTHMONTH column.
        ''' </summary>
        Public Property ElevenMonthParticipants() As Integer
            Get
                Return mElevenMonthParticipants
            End Get
            Set(ByVal Value As Integer)
                mElevenMonthParticipants = Value
            End Set
        End Property

        ''' <summary>
        ''' It is filled from the TWELVEMONTH column.
        ''' </summary>
        Public Property TwelvethMonthParticipants() As Integer
            Get
                Return mTwelvethMonthParticipants
            End Get
            Set(ByVal Value As Integer)
                mTwelvethMonthParticipants = Value
            End Set
        End Property

        Public Property ClinicID() As String
            Get
                Return mClinicID
            End Get
            Set(ByVal Value As String)
                mClinicID = Value
            End Set
        End Property

        Public Property ClinicName() As String
            Get
                Return mClinicName
            End Get
            Set(ByVal Value As String)
                mClinicName = Value
            End Set
        End Property

        Public Property AgencyID() As String
            Get
                Return mAgencyID
            End Get
            Set(ByVal Value As String)
                mAgencyID = Value
            End Set
        End Property

        Public Property AgencyName() As String
            Get
                Return mAgencyName
            End Get
            Set(ByVal Value As String)
                mAgencyName = Value
            End Set
        End Property

        ''' <summary>
        ''' A report row has no mappings or rules of its own.
        ''' </summary>
        Protected Overrides Sub InitObject()
        End Sub

        ''' <summary>
        ''' Empty, so no value on the item is rejected, including negative or inconsistent counts.
        ''' </summary>
        Public Overrides Sub Verify()
        End Sub

        ''' <summary>
        ''' An item from one row of the report query; a column the row lacks or a null leaves the
        ''' property at its default.
        ''' </summary>
        Public Shared Function FromDataRow(ByVal row As DataRow) As AverageParticipantsPerFormulaItem
            ' A fresh item, so every property not set below keeps its default.
            Dim item As New AverageParticipantsPerFormulaItem
            ' AndAlso short-circuits, so row(name) is read only after Contains confirms the column
            ' exists. Reading a missing column through the DataRow indexer would throw
            ' ArgumentException.
            If row.Table.Columns.Contains("FORMULA") AndAlso Not IsDBNull(row("FORMULA")) Then item.FormulaName = CStr(row("FORMULA"))
            ' CDec accepts a numeric value or numeric text. Non-numeric text throws an
            ' InvalidCastException, which this method does not catch.
            If row.Table.Columns.Contains("AVERAGEPARTICIPANTS") AndAlso Not IsDBNull(row("AVERAGEPARTICIPANTS")) Then item.AverageParticipants = CDec(row("AVERAGEPARTICIPANTS"))
            ' CInt rounds a fractional value to the nearest even integer, so 12.5 becomes 12 and
            ' 13.5 becomes 14. A value outside the Int32 range throws an OverflowException.
            If row.Table.Columns.Contains("FIRSTMONTH") AndAlso Not IsDBNull(row("FIRSTMONTH")) Then item.FirstMonthParticipants = CInt(row("FIRSTMONTH"))
            If row.Table.Columns.Contains("SECONDMONTH") AndAlso Not IsDBNull(row("SECONDMONTH")) Then item.SecondMonthParticipants = CInt(row("SECONDMONTH"))
            If row.Table.Columns.Contains("THIRDMONTH") AndAlso Not IsDBNull(row("THIRDMONTH")) Then item.ThirdMonthParticipants = CInt(row("THIRDMONTH"))
            If row.Table.Columns.Contains("FOURTHMONTH") AndAlso Not IsDBNull(row("FOURTHMONTH")) Then item.FourthMonthParticipants = CInt(row("FOURTHMONTH"))
            If row.Table.Columns.Contains("FIFTHMONTH") AndAlso Not IsDBNull(row("FIFTHMONTH")) Then item.FifthMonthParticipants = CInt(row("FIFTHMONTH"))
            If row.Table.Columns.Contains("SIXTHMONTH") AndAlso Not IsDBNull(row("SIXTHMONTH")) Then item.SixMonthParticipants = CInt(row("SIXTHMONTH"))
            If row.Table.Columns.Contains("SEVENTHMONTH") AndAlso Not IsDBNull(row("SEVENTHMONTH")) Then item.SevenMonthParticipants = CInt(row("SEVENTHMONTH"))
            If row.Table.Columns.Contains("EIGHTMONTH") AndAlso Not IsDBNull(row("EIGHTMONTH")) Then item.EighthMonthParticipants = CInt(row("EIGHTMONTH"))
            If row.Table.Columns.Contains("NINETHMONTH") AndAlso Not IsDBNull(row("NINETHMONTH")) Then item.NinethMonthParticipants = CInt(row("NINETHMONTH"))
            If row.Table.Columns.Contains("TENTHMONTH") AndAlso Not IsDBNull(row("TENTHMONTH")) Then item.TenthMonthParticipants = CInt(row("TENTHMONTH"))
            If row.Table.Columns.Contains("ELEVENTHMONTH") AndAlso Not IsDBNull(row("ELEVENTHMONTH")) Then item.ElevenMonthParticipants = CInt(row("ELEVENTHMONTH"))
            If row.Table.Columns.Contains("TWELVEMONTH") AndAlso Not IsDBNull(row("TWELVEMONTH")) Then item.TwelvethMonthParticipants = CInt(row("TWELVEMONTH"))
            ' The clinic columns are looked up as ClinicID and ClinicName, while the agency
            ' columns use upper case names.
            If row.Table.Columns.Contains("ClinicID") AndAlso Not IsDBNull(row("ClinicID")) Then item.ClinicID = CStr(row("ClinicID"))
            If row.Table.Columns.Contains("ClinicName") AndAlso Not IsDBNull(row("ClinicName")) Then item.ClinicName = CStr(row("ClinicName"))
            If row.Table.Columns.Contains("AGENCYID") AndAlso Not IsDBNull(row("AGENCYID")) Then item.AgencyID = CStr(row("AGENCYID"))
            If row.Table.Columns.Contains("AGENCYNAME") AndAlso Not IsDBNull(row("AGENCYNAME")) Then item.AgencyName = CStr(row("AGENCYNAME"))
            ' A column that is missing or null never stops the item from being returned.
            Return item
        End Function

    End Class

End Namespace
