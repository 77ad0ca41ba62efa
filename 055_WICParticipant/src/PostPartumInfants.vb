''' <summary>
''' Collection of PostPartumInfants
''' </summary>
''' <remarks></remarks>
Public Class PostPartumInfants
    Inherits DRALENIA.BPDS.BusinessObjectCollection


#Region "Properties"

    ''' <summary>
    ''' Used for indexing the PostPartumInfants collection
    ''' </summary>
    ''' <param name="index"></param>
    ''' <value>PostPartumInfants object</value>
    ''' <returns>PostPartumInfants object</returns>
    ''' <remarks></remarks>
    Default Public Overloads Property Item(ByVal index As Integer) As PostPartumInfant
        Get
            Return CType(MyBase.Item(index), PostPartumInfant)
        End Get
        Set(ByVal Value As PostPartumInfant)
            MyBase.Item(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' Used to search for infant object in infant collection by infantNumber
    ''' </summary>
    ''' <param name="Id" >String: Id to be searched</param>
    ''' <value></value>
    ''' <returns>Nothing: not found in the collection, 
    ''' otherwise returns what was found in the collection.</returns>
    ''' <remarks>Must compare numbers instead of string (stored in the db in char format)
    ''' due to 0 being placed before numbers with single digits,
    ''' example not found 05 instead of wanted 5</remarks>
    Default Public Overloads ReadOnly Property Item(ByVal Id As String) As PostPartumInfant
        Get
            ' Compares as integers, so a stored 05 matches Id 5. CInt throws on a non-numeric Id.
            ' Returns the first match, or Nothing when none is found.
            Dim i As Integer
            For i = 0 To Me.Count - 1
                If (Me.Item(i).InfantNumber = CInt(Id)) Then
                    Return Me.Item(i)
                End If
            Next i
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Get the maximum breastfeeing amount during pregnancy
    ''' </summary>
    ''' <returns>The highest breastfeeding amount as a string</returns>
    ''' <remarks>The default value is 4 (none)</remarks>
    Public Function GetMaximumBreastfeedingAmount() As String

        Dim amounts As List(Of String)
        Dim highestAmount As String = "4"


        ' Sorts by rank but returns the code. OrderBy is stable, so infants with equal ranks keep
        ' their collection order.
        amounts = (From item As PostPartumInfant In Me
                   Select item
                    Order By item.AmountBreastfeedingRank Descending).Select(Of String)(Function(x) x.AmountBreastfeedingCode).ToList

        If amounts.Count > 0 Then
            Return amounts(0)
        Else
            ' With no infants the result is 4.
            Return highestAmount
        End If

    End Function
    ''' <summary>
    ''' GetSecondHighestBreastfeedingAmountOfAllInfants
    ''' </summary>
    ''' <returns>Second highest breastfeeding value of all infants, default to 4</returns>
    ''' <remarks></remarks>
    Public Function GetSecondHighestBreastfeedingAmountOfAllInfants() As String
        Const SECOND_HIGHEST_ITEM As Integer = 1

        Dim amounts As List(Of String)
        Dim highestAmount As String = "4"

        amounts = (From item As PostPartumInfant In Me
                   Select item
                   Order By item.AmountBreastfeedingRank Descending).Select(Of String)(Function(x) x.AmountBreastfeedingCode).ToList


        ' With fewer than two infants the result is 4, not the single infant's code.
        If amounts.Count > SECOND_HIGHEST_ITEM Then
            Return amounts(SECOND_HIGHEST_ITEM)
        Else

            Return highestAmount
        End If

    End Function

    ''' <summary>
    ''' returns if woman is a mother of multiples whether she breastfed more than 1 infant
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetMotherOfMultiplesBF() As Boolean

        Dim countBreastfeeding As Integer = 0

        For indx As Integer = 0 To Me.Count - 1
            Dim infant As PostPartumInfant = Me.Item(indx)
            ' Only infants currently breastfed with code 1 or 2 are counted. Code 5 matches but
            ' adds nothing, so codes 1 and 5 give False.
            If (infant.IsCurrentlyBreastfed) Then
                Select Case infant.AmountBreastfeedingCode
                    Case ("1")
                        countBreastfeeding += 1
                    Case ("2")
                        countBreastfeeding += 1
                    Case ("5")

                End Select
            End If
        Next indx
        Return countBreastfeeding > 1
    End Function

    Public Function GetMotherOfMultiplesP() As Boolean
        'DT4453 - A pregnancy is a twin or multiple birth when a woman 
        'is pregnant with two or more babies or has given birth to more than one child
        ' For pregnancy a derived value if more than one record - TW-M

        '' For a postpartum, apply rule, if child records exist more than one, then the woman is 
        'pregnant with two or more babies or has given birth to more than one child
        Dim countChildren As Integer = 0

        For indx As Integer = 0 To Me.Count - 1

            'For a postpartum, apply rule, if child records exist more than one, then the woman is 
            'pregnant with two or more babies or has given birth to more than one child
            Dim infant As PostPartumInfant = Me.Item(indx)
            ' Every record counts regardless of its content, so the result is True exactly when
            ' Count exceeds 1.
            countChildren += 1

        Next indx
        Return countChildren > 1
    End Function

#End Region

End Class
