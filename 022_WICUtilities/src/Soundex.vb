''' <summary>
''' Builds four-character phonetic codes, so names that sound alike get the same key.
''' </summary>
Public Class Soundex

#Region " Methods "

  ''' <summary>
  ''' For example, both "Robert" and "Rupert" give "R163". A null Word throws at ToUpper.
  ''' </summary>
  Public Function Compute(ByVal Word As String) As String

  Const CONST_VOWEL_Y As Char = "Y"c
    Dim mVowel As String
    Dim mChar As String
    Dim mSoundex As String
    Dim mLastSoundexValue As String
    ' uppercase and trim the word passed 
    Word = Word.ToUpper.Trim()

    ' set these all to empty 
    mSoundex = ""
    mLastSoundexValue = ""
    mVowel = ""

    ' Only A to Z get a digit. Digits, punctuation and accented letters get "", and like vowels
    ' they separate two letters that share a code.
    For i As Integer = 0 To Word.Length - 1
      ' assign soundex value for each character 
      Select Case Word.Chars(i)
        ' assign 0 to vowels 
        Case "A"c, "E"c, "H"c, "I"c, "O"c, "U"c, "W"c, CONST_VOWEL_Y
          mVowel = "0"
          ' assign 1 to equivalents 
        Case "B"c, "F"c, "P"c, "V"c : mVowel = "1"
          ' assign 2 to equivalents 
        Case "C"c, "G"c, "J"c, "K"c, "Q"c, "S"c, "X"c, "Z"c : mVowel = "2"
          ' assign 3 to equivalents 
        Case "D"c, "T"c : mVowel = "3"
          ' assign 4 to equivalents 
        Case "L"c : mVowel = "4"
          ' assign 5 to equivalents 
        Case "M"c, "N"c : mVowel = "5"
          ' assign 6 to equivalents 
        Case "R"c : mVowel = "6"
          ' assign blank to all others (e.g. punctuation) 
        Case Else : mVowel = ""
      End Select

      ' if mSoundex is blank, then build the first character 
      If mSoundex.Length = 0 Then
        ' skip over punctuation until the first letter 
        If mVowel <> "" Then
          ' The first letter is kept as a letter, and its digit still seeds the duplicate check;
          ' "Pfister" drops the F and gives "P236".
          mSoundex = Word.Chars(i)
          ' save the soundex value for the first character 
          mLastSoundexValue = mVowel
        End If
        ' already have the first character, so build the rest 
      Else
        ' ignore multiples and repetitions 
        If mVowel <> mLastSoundexValue Then
          ' H and W count as vowels here, so same-code letters on either side of them are both
          ' kept; "Ashcraft" gives "A226".
          If mVowel <> "0" AndAlso mVowel <> "" Then
            mSoundex = (mSoundex + mVowel)
          End If
          ' save the newest soundex value for next iteration 
          mLastSoundexValue = mVowel
        End If
      End If

      ' see if we have the first four characters, if so stop 
      If mSoundex.Length = 4 Then
        Exit For
      End If
    Next i

    ' add zeros if less than four characters and return the value 
    If mSoundex.Length < 4 Then
      ' Short results are padded with zeros: "Lee" gives "L000". An empty word, or one with no
      ' letters, gives "0000".
      mSoundex = Strings.Left(mSoundex.PadRight(4, "0"c), 4)
    End If

    Return mSoundex
  End Function

#End Region

End Class
