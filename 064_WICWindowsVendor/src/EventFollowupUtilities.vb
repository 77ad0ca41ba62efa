''' <summary>
''' Builds the icon list used for event follow-ups. Callers pick icons by index, so an icon's
''' position in the list is its meaning.
''' </summary>
Public Class EventFollowupUtilities
    ''' <summary>
    ''' Because the field is Shared, it holds the most recently built list for the whole application
    ''' domain. A size change assigns a fresh ImageList here instead of altering the old one, so a
    ''' reference a caller received earlier still points to the old list at the old size.
    ''' </summary>
    Private Shared mImageList As ImageList

    ''' <summary>
    ''' The list is cached in a shared field and reused while the same size is requested. A
    ''' different size replaces the cached list, so every caller receives the newest one.
    ''' </summary>
    Public Shared Function GetEventFollowupImageList(ByVal imageSize As Size) As ImageList

        ' Size is the only cache key. The list is rebuilt only when the requested size differs
        ' from the cached one.
        If Not IsNothing(mImageList) AndAlso mImageList.ImageSize = imageSize Then
            ' A hit returns this very instance, not a copy, so every caller asking for the same
            ' size shares one object. A change one caller makes to it, such as adding images or
            ' setting ImageSize, is seen by all the others. Size equality compares both Width and
            ' Height, so 16x16 and 16x32 count as different. Only one size is remembered: asking
            ' for 16x16, then 32x32, then 16x16 again builds the list three times.
            Return mImageList
        End If

        ' ImageList scales each added image to ImageSize, so the size must be set before any
        ' image is added.
        mImageList = New ImageList
        ' The cache test above compares against this value on the next call. Other properties,
        ' such as ColorDepth, stay at their ImageList defaults.
        mImageList.ImageSize = imageSize

        ' The new list is assigned to the shared field before any image is added, so while this
        ' block runs the field points to a list that is still being filled.
        Try
            ' Order is fixed, and the trailing number on each line is the resulting index.
            ' Inserting, removing or reordering an entry shifts every later index and changes
            ' the icon callers show for stored values.
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.GreenDot2))      ' 0
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.GreenDot))       ' 1
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.GreenHeart))     ' 2
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.GreenHeart2))    ' 3
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.GreenStar))      ' 4
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.GreenStar2))     ' 5
            ' Plain and suffixed variants are not in a consistent order. Here plain Lightning
            ' takes 6 and Lightning2 takes 7, but the green dots put GreenDot2 at 0 before
            ' GreenDot at 1.
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Lightning))      ' 6
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Lightning2))     ' 7
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.BlueHeart))      ' 8
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Radioactive))    ' 9
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Radioactive2))   ' 10
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Radioactive3))   ' 11
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Identical))      ' 12
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Identical2))     ' 13
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.BlueDot))        ' 14
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.BlueDot2))       ' 15
            ' Common06 to Common08 fill 16 to 18, and Common11 and Common12 come later at 28 and
            ' 29, so the numeric suffixes do not map onto indexes.
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Common06))       ' 16
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Common07))       ' 17
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Common08))       ' 18
            ' Each of the three clock entries at 19 to 21 is scaled to the requested ImageSize
            ' like every other image, so all three render at one size whatever their source
            ' dimensions.
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.ClockAlt16))     ' 19
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.ClockAlt48))     ' 20
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.ClockAlt80))     ' 21
            ' The orange set at 22 to 27 follows the green dot, heart and star pattern, except
            ' that orange puts the plain dot first while green puts GreenDot2 first.
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.OrangeDot))      ' 22
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.OrangeDot2))     ' 23
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.OrangeHeart))    ' 24
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.OrangeHeart2))   ' 25
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.OrangeStar))     ' 26
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.OrangeStar2))    ' 27
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Common11))       ' 28
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Common12))       ' 29
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Event1))         ' 30
            ' Several positions repeat the same icon, for example Event1 at 30 to 35 and 39.
            ' Removing a repeat shifts the later indexes, so each repeat must stay in place.
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Event1))         ' 31
            ' Event1 appears seven times in all: six in a row and once more after Event9.
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Event1))         ' 32
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Event1))         ' 33
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Event1))         ' 34
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Event1))         ' 35
            ' Event numbers do not follow index order. Event7 to Event9 sit at 36 to 38, ahead of
            ' Event2 to Event6 at 40 to 44, and Event10 to Event12 follow at 45 to 47. For
            ' example, Event5 is index 43.
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Event7))         ' 36
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Event8))         ' 37
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Event9))         ' 38
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Event1))         ' 39
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Event2))         ' 40
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Event3))         ' 41
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Event4))         ' 42
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Event5))         ' 43
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Event6))         ' 44
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Event10))        ' 45
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Event11))        ' 46
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Event12))        ' 47
            ' The icon at 48 and 49 repeats index 0. Radioactive2 at 57 repeats 10, and
            ' Identical2 at 60 repeats 13.
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.GreenDot2))      ' 48
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.GreenDot2))      ' 49
            ' Event13 and Event14 land at 50 and 51 because the two GreenDot2 repeats just above
            ' take 48 and 49.
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Event13))        ' 50
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Event14))        ' 51
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.YellowDot))      ' 52
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.YellowDot2))     ' 53
            ' CheckBlack, CheckGreen2 and CheckRed take 54 to 56. The plain CheckGreen is not here
            ' but at 71, so the two green checks are 16 positions apart.
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.CheckBlack))     ' 54
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.CheckGreen2))    ' 55
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.CheckRed))       ' 56
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Radioactive2))   ' 57
            ' The X2 series runs from 58 to 70, but the Identical2 repeat at 60 splits it. X2Black
            ' and X2Blue are 58 and 59, X2Gray resumes the series at 61, and X2Teal ends it at 70.
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.X2Black))        ' 58
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.X2Blue))         ' 59
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Identical2))     ' 60
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.X2Gray))         ' 61
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.X2Green))        ' 62
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.X2LightBlue))    ' 63
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.X2Orange))       ' 64
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.X2Pink))         ' 65
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.X2Purple))       ' 66
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.X2Red))          ' 67
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.X2Silver))       ' 68
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.X2Gold))         ' 69
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.X2Teal))         ' 70
            ' CheckGreen, EditStickyNote, Email and YellowHeart at 71 to 74 come after the X2
            ' block rather than beside related entries. Moving any of them next to its kin would
            ' renumber every entry from the insertion point on.
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.CheckGreen))     ' 71
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.EditStickyNote)) ' 72
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.Email))          ' 73
            ' Appending after this line is the only edit that leaves every existing index
            ' unchanged, and the next image would get index 75.
            mImageList.Images.Add(WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.YellowHeart))    ' 74

            ' The finished list holds 75 images, indexes 0 through 74.
            Return mImageList
        Catch ex As Exception

            ' Any failure in a lookup or Add is passed on to the caller. By then the shared field
            ' already holds the partly filled list with the requested ImageSize. A later call with
            ' the same size therefore passes the cache test and returns that list, which has fewer
            ' than 75 images, instead of rebuilding it.
            Throw ex

        End Try

    End Function


End Class
