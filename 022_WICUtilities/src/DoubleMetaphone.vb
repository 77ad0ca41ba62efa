''' <summary>
''' Class that implements a phonetic key algorithm called the double
''' metaphone algorithm.   The input is a string and the output is two
''' phonetic keys:  the primary and the secondary.   This is an
''' improvement over the original Soundex and Metaphone algorithms.
''' </summary>
''' <remarks>
''' <code>
''' * Input may be in upper,lower, or mixed case;
''' * it is converted to upper case internally.
''' Class retains the ability to return a null string: ""
''' Input may be of any length.
'''</code>
''' </remarks>
Public Class DoubleMetaphone
    ''' <summary>
    ''' Primary phonetic key, built up by GetKeys as handlers append codes. It may grow past four
    ''' characters (for example "KS" added near the end), because Keys cuts it to four only when
    ''' read.
    ''' </summary>
    Public Key As String = ""
    ''' <summary>
    ''' Alternate key, appended in step with Key. The two differ only where Add is called with two
    ''' arguments.
    ''' </summary>
    Public AltKey As String = ""
    ''' <summary>
    ''' Trimmed, upper-cased copy of the input. GetKeys returns early when it is empty, so
    ''' FirstLetter and LastLetter never see an empty string.
    ''' </summary>
    Private Text As String = ""
    ''' <summary>
    ''' Cached result of IsSlavoGermanic, with Nothing meaning "not yet computed". ClearVariables
    ''' resets it so one instance can be reused for several words.
    ''' </summary>
    Private mSGFlag As Boolean? = Nothing
    Private mVVSFlag As Boolean? = Nothing
    ''' <summary>
    ''' Cursor into Text. The main loop adds one per pass, and each Skip call consumes one extra
    ''' character.
    ''' </summary>
    Private Indx As Integer = 0

    ' ---- PROPERTIES ---- ' 

    Public ReadOnly Property Keys() As String
        Get
            ' Trims both fields in place and writes them back, then returns one four-character key
            ' if they match. Otherwise it returns "primary-alternate"; for "SMITH" the keys are
            ' "SMO" and "XMT", giving "SMO-XMT".
            Key = Key.Trim()
            AltKey = AltKey.Trim()
            If Key = AltKey Then
                Return Left(Key, 4)
            Else
                Return Left(Key, 4) + "-" + Left(AltKey, 4)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Past the end it returns ".", which matches no letter or list that handlers test, so
    ''' look-ahead on the last character quietly fails.
    ''' </summary>
    Private ReadOnly Property NextC() As Char
        Get
            If Indx >= Text.Length - 1 Then
                Return "."c
            Else
                Return Text(Indx + 1)
            End If
        End Get
    End Property

    Private ReadOnly Property NextNextC() As Char
        Get
            If Indx >= Text.Length - 2 Then
                Return "."c
            Else
                Return Text(Indx + 2)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Before the start it returns a space, so IsVowel(PrevC) is false on the first letter and
    ''' "AOUE".Contains(PrevC) never matches there.
    ''' </summary>
    Private ReadOnly Property PrevC() As Char
        Get
            If Indx <= 0 Then
                Return " "c
            Else
                Return Text(Indx - 1)
            End If
        End Get
    End Property

    Private ReadOnly Property PrevPrevC() As Char
        Get
            If Indx <= 1 Then
                Return " "c
            Else
                Return Text(Indx - 2)
            End If
        End Get
    End Property

    ' Is the current letter pointed at the first letter of the word?
    Private ReadOnly Property IsFirstLetter() As Boolean
        Get
            Return Indx = 0
        End Get
    End Property
    ' Is the current letter pointed at the second letter of the word?
    Private ReadOnly Property IsSecondLetter() As Boolean
        Get
            Return Indx = 1
        End Get
    End Property

    ' Is the current letter pointed at is the last letter of the word?
    Private ReadOnly Property IsLastLetter() As Boolean
        Get
            ' True when the cursor sits on the final character of the trimmed text.
            Return Indx = (Text.Length - 1)
        End Get
    End Property
    Private ReadOnly Property LastLetter() As Char
        Get
            Return Text(Text.Length - 1)
        End Get
    End Property

    Private ReadOnly Property FirstLetter() As Char
        Get
            Return Text(0)
        End Get
    End Property

    ''' <summary>
    ''' Counts the word as Slavo-Germanic when it contains W, K or CZ anywhere. Several handlers use
    ''' this to drop or change alternate pronunciations.
    ''' </summary>
    Private ReadOnly Property IsSlavoGermanic() As Boolean
        Get
            If mSGFlag IsNot Nothing Then
                Return CBool(mSGFlag)
            End If
            If Text.Contains("W") OrElse Text.Contains("K") OrElse Text.Contains("CZ") OrElse Text.Contains("WITZ") Then
                mSGFlag = True
            Else
                mSGFlag = False
            End If
            Return CBool(mSGFlag)
        End Get
    End Property

    ''' <summary>
    ''' "VAN " and "VON " include the trailing space, so they match only when another word follows.
    ''' "SCH" matches any word starting with those letters.
    ''' </summary>
    Private ReadOnly Property StartsWithVanVonSch() As Boolean
        Get
            If mVVSFlag IsNot Nothing Then
                Return CBool(mVVSFlag)
            End If
            If Text.StartsWith("VAN ") OrElse Text.StartsWith("VON ") OrElse Text.StartsWith("SCH") Then
                mVVSFlag = True
            Else
                mVVSFlag = False
            End If
            Return CBool(mVVSFlag)
        End Get
    End Property

    ' ---- METHODS ---- ' 

    ''' <summary>
    ''' Receives the Input text 
    ''' and fills the Key and AltKey fields
    ''' </summary>
    ''' <param name="InputText">The string to be decomposed to phonetic keys.</param>
    Public Sub GetKeys(ByVal InputText As String)
        ' Resets keys, cursor and cached flags before each word, so results from a previous call
        ' never leak in.
        ClearVariables()  ' Clear the key fields
        ' Upper-casing is required because every comparison below uses upper-case literals.
        Me.Text = InputText.Trim().ToUpper() ' Get the input data
        If Me.Text = "" Then
            Return
        End If

        ' Check for prefix that change the pronunciation
        CheckPrefixes()

        ' Loop through all the characters of the text
        While ((Indx < Me.Text.Length) And ((Key.Length < 4) Or (AltKey.Length < 4)))
            ' Dispatches on the current letter while characters remain and either key is shorter
            ' than four. Letters with no case, such as spaces and digits, add nothing.
            ' CheckPrefixes may already have moved Indx to 1 or 2, so the loop can start past the
            ' first letter.
            Select Case Me.Text(Indx)
                ' Only a vowel at index 0 is coded, always as "A"; later vowels, including Y, add
                ' nothing.
                Case "A"c, "E"c, "I"c, "O"c, "U"c, "Y"c
                    If Indx = 0 Then
                        Add("A")
                    End If
                Case "B"c
                    Add("P")
                    ' Skip plus the loop's own increment consumes the second B, so "BB" yields a
                    ' single "P".
                    If NextC = "B" Then
                        Skip()
                    End If
                Case "C"c
                    HandleLetterC()
                Case "D"c
                    HandleLetterD()
                Case "F"c
                    Add("F")
                    ' check for FF 
                    If NextIs("F"c) Then
                        Skip()
                    End If
                Case "G"c
                    HandleLetterG()
                Case "H"c
                    ' H is sounded only before a vowel when it is initial or follows a vowel. Skip
                    ' then passes over that vowel, which would have added nothing anyway.
                    If IsVowel(NextC) AndAlso (IsFirstLetter OrElse IsVowel(PrevC)) Then
                        Add("H")
                        Skip()
                    ElseIf NextIs("H"c) Then
                        Skip()
                    End If
                Case "J"c
                    HandleLetterJ()
                Case "K"c
                    Add("K")
                    If NextIs("K"c) Then
                        Skip()
                    End If
                Case "L"c
                    HandleLetterL()
                Case "M"c
                    HandleLetterM()
                Case "N"c
                    Add("N")
                    If NextIs("N"c) Then
                        Skip()
                    End If
                Case "P"c
                    ' PH becomes F and the H is consumed. PP and PB collapse to one P.
                    If NextIs("H"c) Then
                        Add("F")
                        Skip()
                    Else
                        Add("P")
                        If NextIs("P"c, "B"c) Then ' handles pp and pb syn.
                            Skip()
                        End If
                    End If
                Case "Q"c
                    Add("K")
                    If NextIs("Q"c) Then
                        Skip()
                    End If
                Case "R"c
                    ' A final R ending "-IER", in a word that is not Slavo-Germanic and is not
                    ' part of MEIER or MAIER, gives the primary key a space and the alternate key
                    ' R. ChunkIs("IER", 2) compares the last three letters, ending at the R.
                    If IsLastLetter AndAlso Not IsSlavoGermanic And ChunkIs("IER", 2) And Not ChunkIs("MEIER", 4) And Not ChunkIs("MAIER", 4) Then
                        Add(" ", "R")
                    Else
                        Add("R")
                        If NextIs("R"c) Then
                            Skip()
                        End If
                    End If
                Case "S"c
                    HandleLetterS()
                Case "T"c
                    HandleLetterT()
                Case "V"c
                    Add("F")
                    If NextIs("V"c) Then
                        Skip()
                    End If
                Case "W"c
                    HandleLetterW()
                Case "X"c
                    HandleLetterX()
                Case "Z"c
                    HandleLetterZ()
            End Select
            Me.Indx += 1
        End While
    End Sub

    ''' <summary>
    ''' Check for prefix that change the pronunciation
    ''' </summary>
    Private Sub CheckPrefixes()
        ' Padding with "." lets a one-letter word still produce a two-character prefix. The
        ' Contains test is a substring search of the comma list.
        Dim Prefix As String = Left((Me.Text & "."), 2)
        If "GN,KN,PN,WR,PS".Contains(Prefix) Then
            ' Only one Skip and no Add, so the first letter of GN, KN, PN, WR or PS is silent and
            ' the loop starts at index 1.
            Skip()
            Return
        End If

        If Prefix = "GY" Then
            ' GY becomes K/J. Both letters are skipped, so the loop starts at index 2.
            Add("K", "J")
            Skip()
            Skip()
            Return
        End If

        If Text.StartsWith("X") Then
            ' An initial X becomes S, and the loop resumes at index 1 without coding the X again.
            Add("S")
            Skip()
            Return
        End If

        If Text.StartsWith("CHARAC") OrElse Text.StartsWith("CHARIS") OrElse Text.StartsWith("CHEM") OrElse Text.StartsWith("CHIA") Then
            ' These CH starts sound as K. Two skips move past C and H, so the loop begins at the
            ' third letter.
            Add("K")
            Skip()
            Skip()
            Return
        Else
            If Text.StartsWith("CHOR") AndAlso Not Text.StartsWith("CHORE") Then
                Add("K")
                Skip()
                Skip()
                Return
            End If
        End If

        ' The second pad of ".." gives a three-character prefix for words of one or two letters.
        Prefix = Left((Me.Text & ".."), 3)
        If "GES,GEP,GEB,GEL,GEY,GIB,GIL,GIN,GIE,GEI,GER".Contains(Prefix) Then
            Add("K", "J")
            Skip()
            Skip()
            Return
        End If
    End Sub

    ''' <summary>
    ''' Called with Indx on a C and returns as soon as a rule adds codes. Each Skip consumes a
    ''' following letter the rule already accounted for, before the main loop moves on.
    ''' </summary>
    Private Sub HandleLetterC()
        'various gremanic 
        If ((Indx > 1) AndAlso Not IsVowel(PrevPrevC) AndAlso ChunkIs("ACH", 1) AndAlso (Not AfterNextIs("I"c) AndAlso (Not AfterNextIs("E"c) OrElse ChunkIs("MACHER", 2) OrElse ChunkIs("BACHER", 2)))) Then
            ' Reached for the Germanic -ACH- rule: C with a consonant two back, where
            ' ChunkIs("ACH", 1) matches Text(Indx-1 to Indx+1) and the letter after H is not I. E
            ' is allowed only in MACHER or BACHER. For "BACHER", C is at 2, B is not a vowel, and
            ' "BACHER" matches from 0, so K is added and the H skipped.
            Add("K")
            Skip()
            Return
        End If
        ' special case 'caesar'
        If Text.StartsWith("CAESAR") Then
            Add("S")
            Skip()
            Return
        End If
        ' italian 'chianti'
        If NextIs("HIA") Then
            Add("K")
            Skip()
            Return
        End If
        If NextIs("H") Then
            ' has CH 
            If NextIs("HAE") Then
                ' Michael 
                Add("K", "X")
                Skip()
                Return
            End If
            ' CH is coded K for VAN/VON/SCH words, for ORCHES, ARCHIT or ORCHID, before T or S, or
            ' after A, O, U, E or at the start when followed by one of L, R, N, M, B, H, F, V, W
            ' or a space. For "CHRIS", C is first and the letter after H is R, so the word codes
            ' as "KRS".
            If StartsWithVanVonSch OrElse ChunkIs("ORCHES", 2) OrElse ChunkIs("ARCHIT", 2) OrElse ChunkIs("ORCHID", 2) OrElse AfterNextIs("T"c, "S"c) OrElse (("AOUE".Contains(PrevC) OrElse IsFirstLetter) AndAlso "LRNMBHFVW ".Contains(NextNextC)) Then
                ' '-ORCHES-','-ARCHIT-','-ORCHID-' , '-T','-S'
                Add("K")
                Skip()
                Return
            End If

            If IsFirstLetter Then
                Add("X") ' 'CHARAC'
                Skip()
                Return
            End If

            ' Any non-initial CH that reaches here becomes K in a word starting with MC, and X/K
            ' otherwise.
            If Text.StartsWith("MC") Then
                Add("K")
            Else
                Add("X", "K")
            End If
            Skip()
            Return
        End If

        ' CZ codes S/X unless it sits inside WICZ, checked from two letters back.
        If NextIs("Z") AndAlso Not (ChunkIs("WICZ", 2)) Then
            Add("S", "X")
            Skip()
            Return
        End If

        ' CCIA gives X; the two skips consume the second C and the I.
        If ChunkIs("CCIA", 0) Then
            Add("X")
            Skip()
            Skip()
            Return
        End If

        If NextIs("C"c) Then
            ' For a word starting MC with this C at index 1, the branch does nothing. The code
            ' then falls through to the Select below, where the next C is handled by Case Else.
            If IsSecondLetter AndAlso Text.StartsWith("MC") Then ' 'McCLELLAN'
                ' Just a normal C%  
            ElseIf AfterNextIs("I"c, "E"c, "H"c) AndAlso Not ChunkIs("CCHU", 0) Then
                ' CC before I, E or H: after an initial A or in UCCEE/UCCES it is "KS", otherwise
                ' X. Both branches consume the second C and the following letter.
                If (IsSecondLetter AndAlso PreviousIs("A"c)) OrElse ChunkIs("UCCEE", 1) OrElse ChunkIs("UCCES", 1) Then
                    ' 'WHITACRE', 'ACCEDE', 'SUCCESS'   
                    Add("KS")
                    Skip()
                    Skip()
                    Return
                End If
                Add("X") ' 'WACHT', 'BACHER' 'BACH'
                Skip()
                Skip()
                Return
            Else
                Add("K")
                Skip()
                Return
            End If
        End If

        ' Looks only at the single letter after C. Each case returns, so no later rule runs after
        ' one matches.
        Select Case NextC
            Case "G"c
                Add("K")
                Skip()
                Return
            Case "E"c, "Y"c
                Add("S")
                Skip()
                Return
            Case "I"c
                If AfterNextIs("O"c, "E"c, "A"c) Then
                    Add("S", "X")
                Else
                    Add("S")
                    Skip()
                End If
                Return
            Case "K"c, "Q"c
                Add("K")
                Skip()
                Return
            Case Else
                Add("K")
                ' A C at the end of one word followed by C, Q or G starting the next consumes both
                ' the space and that letter.
                If NextIs(" "c) AndAlso AfterNextIs("C"c, "Q"c, "G"c) Then
                    Skip()
                    Skip()
                    Return
                Else
                    ' A following C, Q or K is absorbed unless the text is CCE or CCI, where the
                    ' second C must be coded on its own.
                    If NextIs("C"c, "Q"c, "K"c) AndAlso Not ChunkIs("CCE", 0) AndAlso Not ChunkIs("CCI", 0) Then
                        Skip()
                        Return
                    End If
                End If
        End Select
        Return
    End Sub

    Private Sub HandleLetterD()
        ' DG before I, E or Y becomes J and consumes both G and the vowel. Any other DG gives "TK"
        ' and consumes only the G.
        Select Case NextC
            Case "G"c
                If AfterNextIs("I"c, "E"c, "Y"c) Then
                    Add("J")
                    Skip()
                    Skip()
                Else
                    Add("TK")
                    Skip()
                End If
                Return
            Case "D"c, "T"c
                Add("T")
                Skip()
                Return
            Case Else
                Add("T")
                Return
        End Select
    End Sub

    Private Sub HandleLetterG()
        If NextIs("H"c) Then
            ' GH came after consonant or  at beginning?
            If Not IsFirstLetter AndAlso Not IsVowel(PrevC) Then
                ' Reached when GH follows a consonant, which gives a hard K.
                Add("K")
                Skip()
                Return
            End If
            ' An initial GH gives J before I, otherwise K, and the H is consumed either way.
            If IsFirstLetter Then
                If AfterNextIs("I"c) Then
                    Add("J")  ' 'GHISLANE', 'GHILIANE' 
                    Skip()
                    Return
                End If
                Add("K")  ' Gary, Gibson       
                Skip()
                Return
            End If

            ' Silent GH when B, H or D appears two, three, or (B or H) four letters back. For
            ' "BOUGH", G is at 3 and Text(0) is B, so only the H is skipped.
            If (BeforePreviousIs("B"c, "H"c, "D"c) OrElse SecondBeforePreviousIs("B"c, "H"c, "D"c) OrElse ThirdBeforePreviousIs("B"c, "H"c)) Then
                ' B, H, D 
                ' Bough, Broughton, Rough, Hiccough.. 
                ' note: the 'J' pronunciation is silent. 'Bourgh' 
                Skip() ' silent Gh 
                Return
            End If

            ' Laugh,Cough,Enough,Tough 
            If PreviousIs("U"c) AndAlso SecondBeforePreviousIs("C"c, "G"c, "L"c, "R"c, "T"c) Then
                ' GH after U, with C, G, L, R or T three letters back, becomes F. "LAUGH" codes as
                ' "LF".
                Add("F")
                Skip()
                Return
            End If

            If Not PreviousIs("I"c) Then
                Add("K")
            End If
            Skip()
            Return
        End If

        If NextIs("N"c) Then
            ' GN as the second and third letters after an initial vowel gives KN/N. Otherwise
            ' N/KN, or KN alone for Slavo-Germanic words; the N is always consumed.
            If IsSecondLetter AndAlso IsVowel(FirstLetter) AndAlso Not IsSlavoGermanic Then
                Add("KN", "N")
            ElseIf Not ChunkIs("GNEY", 0) AndAlso Not NextIs("Y"c) AndAlso Not IsSlavoGermanic Then
                Add("N", "KN")
            Else
                Add("KN")
            End If
            Skip()
            Return
        End If

        ' GLI becomes KL/L and the L is consumed; Slavo-Germanic words fall through to later
        ' rules.
        If NextIs("LI") AndAlso Not IsSlavoGermanic Then
            Add("KL", "L")
            Skip()
            Return
        End If

        ' -ger-,-gy- 
        If (NextIs("Y") Or NextIs("ER") And Not ChunkIs("DANGER", 3) And _
                       Not ChunkIs("RANGER", 3) And Not ChunkIs("MANGER", 3)) AndAlso Not PreviousIs("I"c, "E"c) AndAlso _
                       Not ChunkIs("RGY", 1) AndAlso Not ChunkIs("OGY", 1) Then
            Add("K", "J")
            Skip()
            Return
        End If

        If (NextIs("E"c, "I"c, "Y"c) OrElse ChunkIs("AGGI", 1) OrElse ChunkIs("OGGI", 1)) Then
            ' Italian, e.g. -'BIAGGI',’,VIAGGIONI’ 
            If StartsWithVanVonSch OrElse NextIs("ET") Then
                ' GE, GI, GY and the AGGI/OGGI patterns land in this block. GET or a VAN/VON/SCH
                ' word keeps a hard K.
                Add("K")
                Skip()
                Return
            End If
            If NextIs("IER") Then
                Add("J")
                Skip()
                Return
            End If
            Add("J", "K")
            Skip()
            Return
        End If

        ' All other Gs are K, with a doubled G collapsed.
        Add("K")
        If NextIs("G"c) Then
            Skip()
        End If
    End Sub

    Private Sub HandleLetterJ()
        ' such as 'Jose',’Jesus’ 
        If NextIs("OSE") OrElse Text.StartsWith("SAN ") Then
            ' JOSE as a separate first word, a four-letter text, or a text starting "SAN " gives
            ' H. Otherwise J/H. This branch returns without collapsing a following J.
            If (IsFirstLetter And ThirdAfterNextIs(" "c)) OrElse (Text.Length = 4) OrElse Text.StartsWith("SAN ") Then
                Add("H")
            Else
                ' Yankelovich/Jankelowicz
                Add("J", "H")
            End If
            Return
        End If

        ' Any other initial J gives J in the primary key and A in the alternate.
        If IsFirstLetter AndAlso Not NextIs("OSE") Then
            Add("J", "A") ' Gerry,Jerry
            Return
        End If
        ' Spanish pron. of .'Rodrigo','Rafael' 
        ' and also Spanish silent '-ternandez','Jesus',’ 
        ' -FAJARDO fixed prev. fajardo error  
        If IsVowel(PrevC) AndAlso Not IsSlavoGermanic AndAlso (NextIs("A"c, "O"c)) Then
            ' A J between a vowel and A or O, in a word that is not Slavo-Germanic, gives J/H.
            Add("J", "H")
            Return
        End If

        ' A final J adds nothing to the alternate key.
        If IsLastLetter Then
            Add("J", "")
        Else
            ' Jose 
            If Not ("LTKSNMBZ".Contains(NextC)) AndAlso Not ("SKL".Contains(PrevC)) Then
                ' Reached only when J is neither followed by L, T, K, S, N, M, B or Z nor preceded
                ' by S, K or L; otherwise no code is added.
                Add("J")
            End If
        End If
        If NextIs("J"c) Then
            Skip()
        End If
    End Sub

    Private Sub HandleLetterL()
        ' For a double L, the second L is always consumed, and the pair codes as one L in the
        ' primary key.
        If NextIs("L"c) Then
            ' Spanish e.g. 'CABRILLO','GALLEGOS', but 
            ' also: 'Villa ALLEGRO'   
            If ((Text.Length - Indx) = 3 AndAlso (ChunkIs("ILLO", 1) OrElse ChunkIs("ILLA", 1) OrElse ChunkIs("ALLE", 1))) OrElse (ChunkIs("ALLE", 1) AndAlso (Text.EndsWith("OS") OrElse Text.EndsWith("AS") OrElse Text.EndsWith("O") OrElse Text.EndsWith("A"))) Then
                ' Reached when the first L is third from the end (Text.Length - Indx = 3) inside
                ' ILLO, ILLA or ALLE, or in ALLE when the word ends in OS, AS, O or A. For
                ' "CABRILLO", length 8 with L at 5 matches ILLO, so the alternate gets nothing.
                Add("L", "")
                Skip()
                Return
            End If
            Skip()
        End If
        Add("L")
    End Sub

    Private Sub HandleLetterM()
        ' After MM is collapsed, the cursor may have moved, so the UMB test below looks relative
        ' to the new position. In "DUMB", the M is at 2, UMB matches and the B is last, so the B
        ' is consumed and the key is "TM".
        Add("M")
        If NextIs("M"c) Then
            Skip()
        End If
        ' dumb in this position... but sounds better
        If (ChunkIs("UMB", 1) AndAlso ((Indx + 1) = (Text.Length - 1)) OrElse ChunkIs("UMBER", 1)) Then
            ' 'dumb','thumb'.. 
            Skip()
        End If
    End Sub

    Private Sub HandleLetterS()
        ' In ISL or YSL the S adds nothing.
        If ChunkIs("ISL", 1) OrElse ChunkIs("YSL", 1) Then ' 'ISLAND', 'ISLE', 'CARLYSLE' etc. 
        ElseIf IsFirstLetter AndAlso ChunkIs("SUGAR", 0) Then
            Add("X", "S")
        ElseIf NextIs("H"c) Then
            ' SH gives S for the four listed Germanic chunks and X otherwise; the H is consumed in
            ' both cases.
            If ChunkIs("SHEIM", 0) OrElse ChunkIs("SHOEK", 0) OrElse ChunkIs("SHOLM", 0) OrElse ChunkIs("SHOLZ", 0) Then
                ' Germanic 
                Add("S")
            Else
                Add("X") ' Italian & Armenian 
            End If
            Skip()
        ElseIf ChunkIs("SIO", 0) OrElse ChunkIs("SIA", 0) OrElse ChunkIs("SIAN", 0) Then
            ' Italian & Armenian 
            If Not IsSlavoGermanic Then
                Add("S", "X")
            Else
                Add("S")
            End If
            Skip()
            Skip()
        ElseIf (IsFirstLetter AndAlso NextIs("M"c, "N"c, "L"c, "W"c)) OrElse NextIs("Z"c) Then ' german & anglicisations, e.g. 'Smith' match 'Schmidt',’Snider’ match ’Schneider’ 
            ' Also, -Sz- in Slavic language altho in 
            ' Hungarian it is pronounced 's'
            ' and it could also be pronounced 'x'
            Add("S", "X")
            ' An initial S before M, N, L or W, or any SZ, gives S/X, and a following Z is
            ' consumed.
            If NextIs("Z"c) Then
                Skip()
            End If
        ElseIf NextIs("C"c) Then
            ' SCH cases each consume C and H with two skips. SCHER and SCHEN give X/SK, and other
            ' listed forms such as SCHOO, SCHUY, SCHED and SCHEM give SK.
            If AfterNextIs("H"c) Then
                ' Schlesinger's rule 
                If NextIs("CHER") OrElse NextIs("CHEN") Then
                    ' Dutch 'Schermerhorn', 'Schenker'
                    Add("X", "SK")  ' 'Schenker' 
                    Skip()
                    Skip()
                ElseIf NextIs("CHOO") OrElse NextIs("CHER") OrElse NextIs("CHEN") OrElse NextIs("CHUY") OrElse NextIs("CHED") OrElse NextIs("CHEM") Then
                    ' Schermerhorn, 'Schooner', 'Schuyler' 
                    Add("SK")
                    Skip()
                    Skip()
                Else
                    ' For a word-initial SCH, the test looks at the letter after H (Text(Indx+3)).
                    ' A consonant other than W gives X/S, otherwise X.
                    If IsFirstLetter AndAlso Not (SecondAfterNextIsVowel()) AndAlso Not SecondAfterNextIs("W"c) Then
                        Add("X", "S")
                    Else
                        Add("X")
                    End If
                    Skip()
                    Skip()
                End If
            ElseIf AfterNextIs("I"c, "E"c, "Y"c) Then
                ' SCI, SCE and SCY give S; any other SC gives SK. Both consume the C and the
                ' letter after it.
                Add("S")
                Skip()
                Skip()
            Else
                Add("SK")
                Skip()
                Skip()
            End If
        Else
            ' french e.g. 'resnais', 'artois' 
            If IsLastLetter AndAlso (ChunkIs("AIS", 2) OrElse ChunkIs("OIS", 2)) Then
                ' A final S in AIS or OIS is silent in the primary key only.
                Add("", "S")
            Else
                Add("S")
            End If
            ' SS and SZ collapse to one code.
            If NextIs("S"c, "Z"c) Then
                Skip()
            End If
        End If
    End Sub

    Private Sub HandleLetterT()
        If ChunkIs("TION", 0) Then
            Add("X")
            Skip()
            Skip()
            Return
        End If

        If ChunkIs("TIA", 0) OrElse ChunkIs("TCH", 0) Then
            Add("X")
            Skip()
            Skip()
            Return
        End If

        ' NextIs("TH") tests the two letters after the cursor, so it matches a T followed by TH.
        If NextIs("H"c) OrElse NextIs("TH") Then
            If ChunkIs("THOM", 0) OrElse ChunkIs("THAM", 0) Then
                ' Germanic 
                Add("T")
            ElseIf StartsWithVanVonSch Then
                Add("T")
            Else
                ' TH gives the letter O in the primary key and T in the alternate, except in THOM,
                ' THAM and VAN/VON/SCH words. Only the H is consumed.
                Add("O", "T")
            End If
            Skip()
            Return
        End If

        ' TT and TD collapse to one T.
        Add("T")
        ' 'TT' &  'TD' 
        If NextIs("T"c) OrElse NextIs("D"c) Then
            Skip()
        End If
    End Sub

    Private Sub HandleLetterW()
        ' WR codes as R and consumes the R, so the W is silent.
        If NextIs("R"c) Then
            ' Read,Wright, however Write is Vvrite
            Add("R")
            Skip()
            Return
        End If

        ' An initial W before a vowel gives A/F with no skip. The vowel is then visited at index 1
        ' and adds nothing.
        If IsFirstLetter AndAlso IsVowel(NextC) Then
            Add("A", "F")
            Return
        End If
        If IsFirstLetter AndAlso NextIs("H"c) Then
            Add("A")
            Return
        End If

        ' Arnow should match Arnoff 
        If IsLastLetter AndAlso IsVowel(PrevC) Then
            ' A final W after a vowel gives F in the alternate key only.
            Add("", "F")
            Return
        End If

        ' SKI and SKY endings, and words starting SCH, also add F only to the alternate key.
        If ChunkIs("EWSKI", 1) OrElse ChunkIs("EWSKY", 1) OrElse ChunkIs("OWSKI", 1) OrElse ChunkIs("OWSKY", 1) OrElse Text.StartsWith("SCH") Then
            Add("", "F")
            Return
        End If

        ' WICZ and WITZ give TS/FX, and three skips consume ICZ or ITZ. Any W matching none of
        ' these rules adds nothing.
        If (NextIs("ICZ") OrElse (NextIs("ITZ"))) Then
            ' Czech 'WICZ' **tested OK 
            Add("TS", "FX")
            Skip()
            Skip()
            Skip()
            Return
        End If
    End Sub

    Private Sub HandleLetterX()
        ' french e.g. breaux 
        If IsLastLetter AndAlso (Text.EndsWith("IAUX") OrElse Text.EndsWith("EAUX") OrElse Text.EndsWith("AUX") OrElse Text.EndsWith("OUX")) Then
            ' french e.g. breaux 
        Else
            ' A final X in AUX or OUX adds nothing; any other X codes as "KS", and XC or XX is
            ' collapsed.
            Add("KS")
        End If
        If NextIs("C"c, "X"c) Then
            Skip()
        End If
    End Sub

    Private Sub HandleLetterZ()
        ' ZH gives J and consumes the H.
        If NextIs("H"c) Then
            ' Chinese pinyin e.g. 'ZHAO' 
            Add("J")
            Skip()
            Return
        ElseIf NextIs("ZO") OrElse NextIs("ZI") OrElse NextIs("ZA") OrElse (IsSlavoGermanic AndAlso Not IsFirstLetter AndAlso Not PreviousIs("T"c)) Then
            ' ZZO, ZZI and ZZA, and non-initial Zs in Slavo-Germanic words not after T, give S/TS.
            ' All other Zs give S, with ZZ collapsed.
            Add("S", "TS")
        Else
            Add("S")
        End If
        If NextIs("Z"c) Then
            Skip()
        End If
    End Sub

    ''' <summary>Clears the string fields</summary>
    Private Sub ClearVariables()
        Key = ""
        AltKey = ""
        ' Clearing the cached flags forces IsSlavoGermanic and StartsWithVanVonSch to re-examine
        ' the new Text.
        mSGFlag = Nothing
        mVVSFlag = Nothing
        Indx = 0
    End Sub

    ' Does 'Text' at 'indx' match 's'?
    Private Function ChunkIs(ByVal s As String, ByVal i As Integer) As Boolean
        ' Compares s against Text starting i characters before the cursor, and returns False if
        ' that span would run past either end. With Indx 3, s "ACH" and i 1, Text(2 to 4) is
        ' compared.
        If Indx + s.Length - 1 - i >= Text.Length Then
            Return False
        End If
        If Indx + 0 - i < 0 Then
            Return False
        End If
        Dim count As Integer
        For count = 0 To s.Length - 1
            If Text((Indx + count) - i) <> s(count) Then
                Return False
            End If
        Next
        Return (True)
    End Function

    ''' <summary>
    ''' Consumes one character. Together with the main loop's increment, a single Skip moves the
    ''' next pass two places on.
    ''' </summary>
    Private Sub Skip()
        Me.Indx += 1
    End Sub

    ''' <summary>
    ''' Tests the character two places back, and is False when fewer than two characters precede the
    ''' cursor.
    ''' </summary>
    Private Function PreviousPreviousIsVowel() As Boolean
        Return (Indx > 1 AndAlso IsVowel(Text(Indx - 2)))
    End Function

    Private Function PreviousPreviousIsNotVowel() As Boolean
        Return (Indx > 1 AndAlso Not IsVowel(Text(Indx - 2)))
    End Function

    ''' <summary>
    ''' Each PreviousIs overload returns False at index 0 and otherwise tests Text(Indx-1) against
    ''' the given letters.
    ''' </summary>
    Private Function PreviousIs(ByVal c As Char) As Boolean
        Return (Indx > 0 AndAlso Text(Indx - 1) = c)
    End Function

    Private Function PreviousIs(ByVal c1 As Char, ByVal c2 As Char) As Boolean
        If Indx > 0 AndAlso Not (Text(Indx - 1) = c1 OrElse Text(Indx - 1) = c2) Then
            Return False
        End If
        Return (Indx > 0)
    End Function

    Private Function PreviousIs(ByVal c1 As Char, ByVal c2 As Char, ByVal c3 As Char) As Boolean
        If Indx > 0 Then
            If Not (Text((Indx) - 1) = c1 OrElse Text((Indx) - 1) = c2 OrElse Text((Indx) - 1) = c3) Then
                Return False
            End If
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' The BeforePrevious, SecondBeforePrevious and ThirdBeforePrevious families test Text at
    ''' Indx-2, Indx-3 and Indx-4. Each returns False when the cursor is too close to the start.
    ''' </summary>
    Private Function BeforePreviousIs(ByVal c As Char) As Boolean
        Return (Me.Indx > 1 AndAlso Me.Text((Me.Indx) - 2) = c)
    End Function

    Private Function BeforePreviousIs(ByVal c1 As Char, ByVal c2 As Char) As Boolean
        Return (Me.Indx > 1 AndAlso (Me.Text((Me.Indx) - 2) = c1 Or Me.Text((Me.Indx) - 2) = c2))
    End Function

    Private Function BeforePreviousIs(ByVal c1 As Char, ByVal c2 As Char, ByVal c3 As Char) As Boolean
        Return (Me.Indx > 1 AndAlso (Me.Text((Me.Indx) - 2) = c1 Or Me.Text((Me.Indx) - 2) = c2 Or Me.Text((Me.Indx) - 2) = c3))
    End Function

    Private Function SecondBeforePreviousIs(ByVal c1 As Char) As Boolean
        Return (Me.Indx > 2 AndAlso Me.Text((Me.Indx) - 3) = c1)
    End Function

    Private Function SecondBeforePreviousIs(ByVal c1 As Char, ByVal c2 As Char, ByVal c3 As Char) As Boolean
        Return (Me.Indx > 2 AndAlso (Me.Text((Me.Indx) - 3) = c1 Or Me.Text((Me.Indx) - 3) = c2 Or Me.Text((Me.Indx) - 3) = c3))
    End Function

    Private Function SecondBeforePreviousIs(ByVal c1 As Char, ByVal c2 As Char, ByVal c3 As Char, ByVal c4 As Char, ByVal c5 As Char) As Boolean
        Return (Me.Indx > 2 AndAlso (Me.Text((Me.Indx) - 3) = c1 Or Me.Text((Me.Indx) - 3) = c2 Or Me.Text((Me.Indx) - 3) = c3 Or Me.Text((Me.Indx) - 3) = c4 Or Me.Text((Me.Indx) - 3) = c5))
    End Function

    Private Function ThirdBeforePreviousIs(ByVal c1 As Char, ByVal c2 As Char) As Boolean
        Return (Me.Indx > 3 AndAlso (Me.Text((Me.Indx) - 4) = c1 Or Me.Text((Me.Indx) - 4) = c2))
    End Function

    ''' <summary>
    ''' Each NextIs(Char) overload checks the bound first, so it returns False on the last character
    ''' instead of indexing past the end.
    ''' </summary>
    Private Function NextIs(ByVal c As Char) As Boolean
        Return (Me.Indx < (Me.Text.Length - 1) AndAlso Me.Text(Me.Indx + 1) = c)
    End Function

    Private Function NextIs(ByVal c1 As Char, ByVal c2 As Char) As Boolean
        Return (Me.Indx < (Me.Text.Length - 1) AndAlso (Me.Text(Me.Indx + 1) = c1 Or Me.Text(Me.Indx + 1) = c2))
    End Function

    Private Function NextIs(ByVal c1 As Char, ByVal c2 As Char, ByVal c3 As Char) As Boolean
        Return (Me.Indx < (Me.Text.Length - 1) AndAlso (Me.Text(Me.Indx + 1) = c1 Or Me.Text(Me.Indx + 1) = c2 Or Me.Text(Me.Indx + 1) = c3))
    End Function

    Private Function NextIs(ByVal c1 As Char, ByVal c2 As Char, ByVal c3 As Char, ByVal c4 As Char) As Boolean
        Return (Me.Indx < (Me.Text.Length - 1) AndAlso (Me.Text(Me.Indx + 1) = c1 Or Me.Text(Me.Indx + 1) = c2 Or Me.Text(Me.Indx + 1) = c3 Or Me.Text(Me.Indx + 1) = c4))
    End Function

    ''' <summary>
    ''' The AfterNext, SecondAfterNext and ThirdAfterNext families look 2, 3 and 4 ahead, and return
    ''' False when that position is beyond the text.
    ''' </summary>
    Private Function AfterNextIs(ByVal c As Char) As Boolean
        Return (Me.Indx < (Me.Text.Length - 2) AndAlso Me.Text(Me.Indx + 2) = c)
    End Function

    Private Function AfterNextIs(ByVal c1 As Char, ByVal c2 As Char) As Boolean
        Return (Me.Indx < (Me.Text.Length - 2) AndAlso (Me.Text(Me.Indx + 2) = c1 Or Me.Text(Me.Indx + 2) = c2))
    End Function

    Private Function AfterNextIs(ByVal c1 As Char, ByVal c2 As Char, ByVal c3 As Char) As Boolean
        Return (Me.Indx < (Me.Text.Length - 2) AndAlso (Me.Text(Me.Indx + 2) = c1 Or Me.Text(Me.Indx + 2) = c2 Or Me.Text(Me.Indx + 2) = c3))
    End Function

    Private Function AfterNextIsVowel() As Boolean
        Return (Me.Indx < (Me.Text.Length - 2) AndAlso IsVowel(Me.Text(Me.Indx + 2)))
    End Function

    Private Function SecondAfterNextIs(ByVal c As Char) As Boolean
        Return (Me.Indx < (Me.Text.Length - 3) AndAlso Me.Text(Me.Indx + 3) = c)
    End Function

    Private Function SecondAfterNextIsVowel() As Boolean
        Return (Me.Indx < (Me.Text.Length - 3) AndAlso IsVowel(Me.Text(Me.Indx + 3)))
    End Function

    Private Function ThirdAfterNextIs(ByVal c As Char) As Boolean
        Return (Me.Indx < (Me.Text.Length - 4) AndAlso Me.Text(Me.Indx + 4) = c)
    End Function

    Private Function NextIs(ByVal s As String) As Boolean
        Dim count As Integer
        For count = 0 To s.Length - 1
            ' Returns False as soon as a character of s would fall past the end of Text, so a
            ' pattern longer than the remaining text never matches.
            If count + Me.Indx + 1 > Me.Text.Length - 1 Then
                Return False
            Else
                If s(count) <> Me.Text((count + 1) + Me.Indx) Then
                    Return False
                End If
            End If
        Next
        Return (True)
    End Function

    ''' <summary>
    ''' Appends the same code to both keys.
    ''' </summary>
    Private Sub Add(ByVal s As String)
        Key += s
        AltKey += s
    End Sub

    ' Handles cases when CH is pronounced differently
    Private Sub Add(ByVal s As String, ByVal sAlt As String)
        ' Appends different codes to each key; passing "" leaves one key unchanged for that
        ' letter.
        Key += s
        AltKey += sAlt
    End Sub

    ''' <summary>
    ''' Y counts as a vowel here, matching the initial-vowel case in GetKeys.
    ''' </summary>
    Private Function IsVowel(ByVal c As Char) As Boolean
        Return (c = "A"c OrElse c = "E"c OrElse c = "I"c OrElse c = "O"c OrElse c = "U"c OrElse c = "Y"c)
    End Function

End Class
