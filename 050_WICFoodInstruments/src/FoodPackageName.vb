Imports WIC.Common

''' <summary>
''' Maps a lookup key built from the WIC status, age category and breastfeeding codes to a food
''' package name. Lookups use the dictionary's default comparer, so they are case-sensitive.
''' </summary>
Public Class FoodPackageName

    Private AC0 As String = ""
    Private AC1 As String = ""
    Private AC4 As String = ""
    Private dic As New Dictionary(Of String, String)

    Public Sub New()
        InitVars()
        BuildDic()
    End Sub

    Public Function GetDesc(ByVal Key As String) As String
        Dim sKey As String = ""
        Dim NewKey As String
        Dim sMilk As String = ""
        ' A 5-character key is looked up by its first four characters only.
        If Key.Length = 5 Then
            sKey = Key.Substring(4, 1)
            Key = Key.Substring(0, 4)
        End If
        'return a value of a dictionary with a key specified as an input
        'if the key is not present consider all ages as a single distinction
        If dic.ContainsKey(Key) Then
            Return dic.Item(Key)
        End If
        ' Tries the key again with its fourth character replaced by X. For example, "C14Y" has no
        ' entry, so "C14X" is tried and "IV" is returned. A key shorter than 3 characters throws
        ' ArgumentOutOfRangeException here.
        NewKey = Key.Substring(0, 3) + "X"  '"B11" + "X"
        If dic.ContainsKey(NewKey) Then
            Return dic.Item(NewKey)
        End If
        Return "Unknown"
    End Function

    '21164 - WSCRF Feb 17, 2011
    Private Sub BuildDic()
        ' Clearing first means a rebuild does not raise duplicate-key errors.
        dic.Clear()
        'Some of the cases are not defined
        'breast fed and age 1
        'procedure said, ignore capitalization
        dic.Add("B11N", "VII")
        dic.Add("B11Y", "VII *1.5")
        'not breastfed and age 1
        dic.Add("B12N", "V")
        dic.Add("B12Y", "VII")
        'age 2 breast fed not defined
        'not breastfed and age 2
        dic.Add("B15N", "VI")
        dic.Add("B15Y", "VII")
        '5 cases not defined for food package C,N, Y/N
        dic.Add("C14X", "IV")
        dic.Add("C24X", "IV")
        dic.Add("C34X", "IV")

        dic.Add("N14X", "VI")
        dic.Add("N24X", "VI")
        'Type 1
        'For Infants the status is X + age catagory (0,1) + breast feed
        'For children or pregant women or post ... age category is 4 * breastfed 
        'Has MATRIX_LOOKUP_FEXP food package
        'WIC Status, Age Category, Breast feeding combinations for I and C and Y and N
        dic.Add("I" + AC4 + "1X", "I-Fully Breastfeeding")
        dic.Add("I" + AC4 + "2X", "I-Partially Less than max")
        dic.Add("I" + AC4 + "4X", "I-Not Breastfeeding")
        dic.Add("I" + AC4 + "5X", "I-Partially Greater than Max")

        dic.Add("I" + AC1 + "1X", "I-Fully Breastfeeding")
        dic.Add("I" + AC1 + "2X", "I-Partially Less than max")
        dic.Add("I" + AC1 + "4X", "I-Not Breastfeeding")
        dic.Add("I" + AC1 + "5X", "I-Partially Greater than Max")

        dic.Add("I" + AC0 + "1X", "I-Fully Breastfeeding")
        dic.Add("I" + AC0 + "2X", "I-Partially Less than max")
        dic.Add("I" + AC0 + "4X", "I-Not Breastfeeding")
        dic.Add("I" + AC0 + "5X", "I-Partially Greater than Max")

        'WIC Status, Age Category, Breastfeeding for N and P and Y and N
        dic.Add("I51X", "II-Fully Breastfeeding")
        dic.Add("I52X", "II-Partially Less than Max")
        dic.Add("I54X", "II-Not Breastfeeding")
        dic.Add("I55X", "II-Partially Greater than Max")

        dic.Add("I61X", "II-Fully Breastfeeding")
        dic.Add("I62X", "II-Partially Less than Max")
        dic.Add("I64X", "II-Not Breastfeeding")
        dic.Add("I65X", "II-Partially Greater than Max")


        '16686
        'Changed the food package code for Prenant women with Postpartum Y & N 07-28-09
        'type 2
        'Has MATRIX_VW table, age catgory is not used
        'WIC Status, Age Category, Breastfeeding for P and N and Y and N
        dic.Add("P11N", "VII")
        dic.Add("P12N", "VII")
        dic.Add("P14N", "V")
        dic.Add("P15N", "V")

        'Milk is consider as a food in WIC Status 'P'
        dic.Add("P11Y", "VII")
        dic.Add("P12Y", "VII")
        dic.Add("P14Y", "VII")
        dic.Add("P15Y", "VII")

    End Sub

    Private Sub InitVars()
        'Abbreviated age categories
        Dim lobjLocalReferenceData As Wic.LocalCache.LocalReferenceData
        Dim lAgeCategory As AgeCategory
        Dim lAgeCategoryList As AgeCategories
        Dim lAgeCategorySearchResult As AgeCategories
        Dim Filters As DRALENIA.BPDS.DataAccess.Filters

        lobjLocalReferenceData = New Wic.LocalCache.LocalReferenceData
        lAgeCategoryList = New AgeCategories
        lobjLocalReferenceData.GetData(Wic.LocalCache.LocalReferenceData.TableEnum.AgeCategory,
                                        WIC.Common.Mapping.AgeCategoryMapping.GetMappings, lAgeCategoryList, Nothing, False)
        lobjLocalReferenceData = Nothing

        Filters = New DRALENIA.BPDS.DataAccess.Filters()
        Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("WicStatusCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "I"), DRALENIA.BPDS.DataAccess.ComparerType.And)
        Filters.Add(New DRALENIA.BPDS.DataAccess.Filter("IsActive", DRALENIA.BPDS.DataAccess.OperatorType.Equal, True), DRALENIA.BPDS.DataAccess.ComparerType.And)

        lAgeCategorySearchResult = New AgeCategories
        lAgeCategorySearchResult = CType(lAgeCategoryList.Search(Filters), AgeCategories)

        For Each lAgeCategory In lAgeCategorySearchResult
            ' Only MinAge 0, 1 and 4 are mapped, and other values are ignored. If two categories
            ' share a MinAge, the last one wins. A MinAge that no category matches leaves its
            ' variable empty.
            Select Case lAgeCategory.MinAge
                Case 0
                    AC0 = lAgeCategory.AgeCategoryId
                Case 1
                    AC1 = lAgeCategory.AgeCategoryId
                Case 4
                    AC4 = lAgeCategory.AgeCategoryId
            End Select
        Next
    End Sub

End Class
