''' <summary>
''' Double Metaphone phonetic keys (Lawrence Philips' algorithm), used to match file names and
''' tags that sound alike.
''' </summary>
Module PhoneticEncoder

    ''' <summary>
    ''' Both keys are cut to this length when read, and Build stops once both reach it; a single
    ''' step can still overshoot it, as "KS" does.
    ''' </summary>
    Private Const MaxKeyLength As Integer = 4

    ''' <summary>
    ''' The two Double Metaphone keys of a text, each at most four characters. Alternate equals
    ''' Primary when the text has no second pronunciation; both are empty for empty input.
    ''' </summary>
    Public Structure PhoneticCode
        Public Primary As String
        Public Alternate As String
    End Structure

    ''' <summary>
    ''' Encodes text with Double Metaphone. Case is ignored and characters that are not letters
    ''' are skipped; Nothing or an empty string gives empty keys.
    ''' </summary>
    Public Function Encode(ByVal text As String) As PhoneticCode
        ' Both keys start empty, so the early return for Nothing or an empty string yields empty
        ' strings rather than Nothing.
        Dim result As PhoneticCode
        result.Primary = String.Empty
        result.Alternate = String.Empty
        If String.IsNullOrEmpty(text) Then
            Return result
        End If

        ' Upper-casing first lets every rule compare against capital letters only;
        ' ToUpperInvariant also maps a lower-case ç or ñ to the Ç and Ñ cases in Build.
        Dim builder As New KeyBuilder(text.ToUpperInvariant())
        builder.Build()
        result.Primary = builder.PrimaryKey
        result.Alternate = builder.AlternateKey
        Return result
    End Function

    ''' <summary>
    ''' Holds the state of one encoding: the upper-cased word padded with spaces, the position
    ''' and the two keys being built.
    ''' </summary>
    Private NotInheritable Class KeyBuilder

        ''' <summary>
        ''' This holds the word plus five spaces, so CharAt and StringAt can look up to five
        ''' positions past the last character and still find a value.
        ''' </summary>
        Private ReadOnly value As String
        ''' <summary>
        ''' length and last refer to the unpadded word: Build stops at length, and last is the index
        ''' of its final character, which the word-final rules for R, S, X, J and W test against.
        ''' </summary>
        Private ReadOnly length As Integer
        Private ReadOnly last As Integer
        ''' <summary>
        ''' The G, J, R, S and Z rules read this flag to drop or change their non-Germanic
        ''' alternatives.
        ''' </summary>
        Private ReadOnly slavoGermanic As Boolean
        Private ReadOnly primary As New System.Text.StringBuilder
        Private ReadOnly secondary As New System.Text.StringBuilder
        ''' <summary>
        ''' This is the index of the character being encoded. Every branch of Build and of the
        ''' Encode helpers moves it forward by at least one, which keeps the loop finite, and by
        ''' more when a rule consumes several letters.
        ''' </summary>
        Private current As Integer

        Public Sub New(ByVal word As String)
            length = word.Length
            last = length - 1
            ' The padding lets look-aheads past the end see spaces, as the original does.
            value = word & "     "
            slavoGermanic = word.IndexOf("W"c) >= 0 OrElse word.IndexOf("K"c) >= 0 OrElse _
                            word.IndexOf("CZ", StringComparison.Ordinal) >= 0 OrElse _
                            word.IndexOf("WITZ", StringComparison.Ordinal) >= 0
        End Sub

        ''' <summary>
        ''' Truncation happens only when a key is read, so Build may append past four characters.
        ''' </summary>
        Public ReadOnly Property PrimaryKey As String
            Get
                Return Truncate(primary.ToString())
            End Get
        End Property

        Public ReadOnly Property AlternateKey As String
            Get
                Return Truncate(secondary.ToString())
            End Get
        End Property

        Private Shared Function Truncate(ByVal key As String) As String
            If key.Length > MaxKeyLength Then
                Return key.Substring(0, MaxKeyLength)
            End If
            Return key
        End Function

        ''' <summary>
        ''' Outside the padded string this returns ChrW(0), which no rule compares against, so a
        ''' look-behind such as CharAt(current - 1) at position 0 simply fails.
        ''' </summary>
        Private Function CharAt(ByVal index As Integer) As Char
            If index < 0 OrElse index >= value.Length Then
                Return ChrW(0)
            End If
            Return value(index)
        End Function

        Private Function StringAt(ByVal start As Integer, ByVal count As Integer, ByVal ParamArray candidates() As String) As Boolean
            ' A window that starts before 0 or runs past the padding counts as no match, so
            ' callers can test current - 2 or last - 1 without their own bounds checks.
            If start < 0 OrElse start + count > value.Length Then
                Return False
            End If
            Dim part As String = value.Substring(start, count)
            For Each candidate As String In candidates
                If String.Equals(part, candidate, StringComparison.Ordinal) Then
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>
        ''' Only positions inside the real word count, so padding spaces and negative indexes are
        ''' never vowels; Y counts as a vowel here.
        ''' </summary>
        Private Function IsVowel(ByVal index As Integer) As Boolean
            If index < 0 OrElse index >= length Then
                Return False
            End If
            Return "AEIOUY".IndexOf(value(index)) >= 0
        End Function

        Private Sub Add(ByVal main As String)
            primary.Append(main)
            secondary.Append(main)
        End Sub

        ''' <summary>
        ''' Adds different sounds to the two keys; an alternate of " " adds nothing to it.
        ''' </summary>
        Private Sub Add(ByVal main As String, ByVal alternate As String)
            ' An alternate of "" also appends nothing, which is how Add("", "R") puts a sound only
            ' in the secondary key.
            primary.Append(main)
            If alternate <> " " Then
                secondary.Append(alternate)
            End If
        End Sub

        Private Function NextIs(ByVal c As Char) As Boolean
            Return CharAt(current + 1) = c
        End Function

        Public Sub Build()
            current = 0

            ' Silent first letter, e.g. "GNOME", "KNIGHT", "PNEUMONIA", "WRITE", "PSYCHE".
            If StringAt(0, 2, "GN", "KN", "PN", "WR", "PS") Then
                ' Only current moves and nothing is added, so "KNIGHT" starts encoding at its N.
                current += 1
            End If

            ' Initial X sounds like Z, e.g. "XAVIER".
            If CharAt(0) = "X"c Then
                ' The X case below never sees this X, since current moves past it. For "XAVIER"
                ' this gives S, then V gives F, and the final R after "IE" goes only to the
                ' alternate, so the keys are "SF" and "SFR".
                Add("S")
                current += 1
            End If

            ' Once the primary is full, later steps still feed the alternate, and the reverse;
            ' Truncate cuts any excess. "ACCIDENT" stops right after its D, with "AKST" in both
            ' keys.
            While primary.Length < MaxKeyLength OrElse secondary.Length < MaxKeyLength
                If current >= length Then
                    Exit While
                End If

                Select Case CharAt(current)
                    Case "A"c, "E"c, "I"c, "O"c, "U"c, "Y"c
                        ' Only a vowel at the start is kept.
                        If current = 0 Then
                            ' Every initial vowel, Y included, becomes the same "A"; vowels
                            ' anywhere else only advance current.
                            Add("A")
                        End If
                        current += 1

                    Case "B"c
                        Add("P")
                        ' A doubled B is consumed in one step, so "BB" yields a single P.
                        current += If(NextIs("B"c), 2, 1)

                    Case ChrW(&HC7) ' C cedilla
                        Add("S")
                        current += 1

                    Case "C"c
                        EncodeC()

                    Case "D"c
                        ' In "EDGE" the E gives "A", then DG before E gives "J" and current jumps
                        ' from 1 to 4, past the G and the final E, so both keys are "AJ".
                        If StringAt(current, 2, "DG") Then
                            If StringAt(current + 2, 1, "I", "E", "Y") Then
                                ' "EDGE"
                                Add("J")
                                current += 3
                            Else
                                ' "EDGAR"
                                Add("TK")
                                current += 2
                            End If
                        ElseIf StringAt(current, 2, "DT", "DD") Then
                            Add("T")
                            current += 2
                        Else
                            Add("T")
                            current += 1
                        End If

                    Case "F"c
                        ' Add never reads current, so advancing before or after the Add makes no
                        ' difference here or in the other branches written this way.
                        current += If(NextIs("F"c), 2, 1)
                        Add("F")

                    Case "G"c
                        EncodeG()

                    Case "H"c
                        ' Kept only between vowels or at the start before a vowel.
                        If (current = 0 OrElse IsVowel(current - 1)) AndAlso IsVowel(current + 1) Then
                            Add("H")
                            current += 2
                        Else
                            current += 1
                        End If

                    Case "J"c
                        EncodeJ()

                    Case "K"c
                        current += If(NextIs("K"c), 2, 1)
                        Add("K")

                    Case "L"c
                        If NextIs("L"c) Then
                            ' Spanish, e.g. "CABRILLO", "GALLEGOS".
                            If (current = length - 3 AndAlso StringAt(current - 1, 4, "ILLO", "ILLA", "ALLE")) OrElse _
                               ((StringAt(last - 1, 2, "AS", "OS") OrElse StringAt(last, 1, "A", "O")) AndAlso StringAt(current - 1, 4, "ALLE")) Then
                                Add("L", " ")
                                current += 2
                            Else
                                ' An ordinary double L is consumed at once and gives one L.
                                current += 2
                                Add("L")
                            End If
                        Else
                            current += 1
                            Add("L")
                        End If

                    Case "M"c
                        ' "DUMB", "THUMB", "DUMBER".
                        If (StringAt(current - 1, 3, "UMB") AndAlso (current + 1 = last OrElse StringAt(current + 2, 2, "ER"))) OrElse NextIs("M"c) Then
                            current += 2
                        Else
                            current += 1
                        End If
                        Add("M")

                    Case "N"c
                        current += If(NextIs("N"c), 2, 1)
                        Add("N")

                    Case ChrW(&HD1) ' N tilde
                        current += 1
                        Add("N")

                    Case "P"c
                        If NextIs("H"c) Then
                            Add("F")
                            current += 2
                        Else
                            ' "CAMPBELL", "RASPBERRY".
                            current += If(StringAt(current + 1, 1, "P", "B"), 2, 1)
                            Add("P")
                        End If

                    Case "Q"c
                        current += If(NextIs("Q"c), 2, 1)
                        Add("K")

                    Case "R"c
                        ' French final R, e.g. "ROGIER", but not "HOCHMEIER".
                        If current = last AndAlso Not slavoGermanic AndAlso StringAt(current - 2, 2, "IE") AndAlso _
                           Not StringAt(current - 4, 2, "ME", "MA") Then
                            ' With an empty main, only the alternate key gets the R.
                            Add("", "R")
                        Else
                            Add("R")
                        End If
                        current += If(NextIs("R"c), 2, 1)

                    Case "S"c
                        EncodeS()

                    Case "T"c
                        If StringAt(current, 4, "TION") Then
                            Add("X")
                            current += 3
                        ElseIf StringAt(current, 3, "TIA", "TCH") Then
                            Add("X")
                            current += 3
                        ElseIf StringAt(current, 2, "TH") OrElse StringAt(current, 3, "TTH") Then
                            ' "THOMAS", "THAMES" or Germanic.
                            If StringAt(current + 2, 2, "OM", "AM") OrElse StringAt(0, 4, "VAN ", "VON ") OrElse StringAt(0, 3, "SCH") Then
                                Add("T")
                            Else
                                Add("0", "T")
                            End If
                            ' For "TTH" this passes both Ts and leaves current on the H, which the
                            ' H case then drops because a T precedes it.
                            current += 2
                        Else
                            current += If(StringAt(current + 1, 1, "T", "D"), 2, 1)
                            Add("T")
                        End If

                    Case "V"c
                        current += If(NextIs("V"c), 2, 1)
                        Add("F")

                    Case "W"c
                        EncodeW()

                    Case "X"c
                        ' French final X, e.g. "BREAUX".
                        If Not (current = last AndAlso (StringAt(current - 3, 3, "IAU", "EAU") OrElse StringAt(current - 2, 2, "AU", "OU"))) Then
                            Add("KS")
                        End If
                        ' A following C or X is absorbed even when this X added nothing.
                        current += If(StringAt(current + 1, 1, "C", "X"), 2, 1)

                    Case "Z"c
                        If NextIs("H"c) Then
                            ' Pinyin, e.g. "ZHAO".
                            Add("J")
                            current += 2
                        Else
                            ' A following "ZO", "ZI" or "ZA", or a non-initial Z not after T in a
                            ' word whose flag is set, also gives the "TS" alternate.
                            If StringAt(current + 1, 2, "ZO", "ZI", "ZA") OrElse _
                               (slavoGermanic AndAlso current > 0 AndAlso CharAt(current - 1) <> "T"c) Then
                                Add("S", "TS")
                            Else
                                Add("S")
                            End If
                            current += If(NextIs("Z"c), 2, 1)
                        End If

                    ' Letters without a rule and every non-letter, including spaces and digits,
                    ' are skipped without output.
                    Case Else
                        current += 1
                End Select
            End While
        End Sub

        Private Sub EncodeC()
            ' Germanic "ACH", e.g. "BACHER", "MACHER", but not "MACHINE".
            If current > 1 AndAlso Not IsVowel(current - 2) AndAlso StringAt(current - 1, 3, "ACH") AndAlso _
               CharAt(current + 2) <> "I"c AndAlso (CharAt(current + 2) <> "E"c OrElse StringAt(current - 2, 6, "BACHER", "MACHER")) Then
                Add("K")
                current += 2
                Return
            End If

            ' Only a word-initial "CAESAR" qualifies; the A is skipped and the rest is encoded
            ' normally.
            If current = 0 AndAlso StringAt(current, 6, "CAESAR") Then
                Add("S")
                current += 2
                Return
            End If

            ' Italian "CHIANTI".
            If StringAt(current, 4, "CHIA") Then
                Add("K")
                current += 2
                Return
            End If

            ' From here every CH case consumes both letters; the branches only choose between K, X
            ' and a mixed pair.
            If StringAt(current, 2, "CH") Then
                ' "MICHAEL".
                If current > 0 AndAlso StringAt(current, 4, "CHAE") Then
                    Add("K", "X")
                    current += 2
                    Return
                End If

                ' Greek roots at the start, e.g. "CHEMISTRY", "CHORUS".
                If current = 0 AndAlso (StringAt(current + 1, 5, "HARAC", "HARIS") OrElse StringAt(current + 1, 3, "HOR", "HYM", "HIA", "HEM")) AndAlso _
                   Not StringAt(0, 5, "CHORE") Then
                    Add("K")
                    current += 2
                    Return
                End If

                ' Germanic, Greek, or "CH" before a consonant: "ORCHESTRA", "ARCHITECT", "SCHMIDT".
                If StringAt(0, 4, "VAN ", "VON ") OrElse StringAt(0, 3, "SCH") OrElse _
                   StringAt(current - 2, 6, "ORCHES", "ARCHIT", "ORCHID") OrElse _
                   StringAt(current + 2, 1, "T", "S") OrElse _
                   ((StringAt(current - 1, 1, "A", "O", "U", "E") OrElse current = 0) AndAlso _
                    StringAt(current + 2, 1, "L", "R", "N", "M", "B", "H", "F", "V", "W", " ")) Then
                    Add("K")
                ElseIf current > 0 Then
                    If StringAt(0, 2, "MC") Then
                        ' "MCHUGH".
                        Add("K")
                    Else
                        Add("X", "K")
                    End If
                Else
                    Add("X")
                End If
                current += 2
                Return
            End If

            ' "CZERNY".
            If StringAt(current, 2, "CZ") AndAlso Not StringAt(current - 2, 4, "WICZ") Then
                Add("S", "X")
                current += 2
                Return
            End If

            ' "FOCACCIA".
            If StringAt(current + 1, 3, "CIA") Then
                Add("X")
                current += 3
                Return
            End If

            ' Double C, but not "MCCLELLAN".
            If StringAt(current, 2, "CC") AndAlso Not (current = 1 AndAlso CharAt(0) = "M"c) Then
                If StringAt(current + 2, 1, "I", "E", "H") AndAlso Not StringAt(current + 2, 2, "HU") Then
                    ' "ACCIDENT", "SUCCESS" versus "BACCI", "BERTUCCI".
                    If (current = 1 AndAlso CharAt(current - 1) = "A"c) OrElse StringAt(current - 1, 5, "UCCEE", "UCCES") Then
                        Add("KS")
                    Else
                        Add("X")
                    End If
                    current += 3
                Else
                    ' "BACCHUS", "ACCOUNT".
                    Add("K")
                    current += 2
                End If
                Return
            End If

            If StringAt(current, 2, "CK", "CG", "CQ") Then
                Add("K")
                current += 2
                Return
            End If

            ' CI, CE and CY all give S and consume two letters; only CIO, CIE and CIA also allow
            ' an X alternate.
            If StringAt(current, 2, "CI", "CE", "CY") Then
                ' Italian versus English.
                If StringAt(current, 3, "CIO", "CIE", "CIA") Then
                    Add("S", "X")
                Else
                    Add("S")
                End If
                current += 2
                Return
            End If

            ' Any C left over by the rules above is a hard K.
            Add("K")
            ' "MAC CAFFREY", "MAC GREGOR".
            If StringAt(current + 1, 2, " C", " Q", " G") Then
                current += 3
            ElseIf StringAt(current + 1, 1, "C", "K", "Q") AndAlso Not StringAt(current + 1, 2, "CE", "CI") Then
                current += 2
            Else
                current += 1
            End If
        End Sub

        Private Sub EncodeG()
            If NextIs("H"c) Then
                ' A GH after a consonant gives K.
                If current > 0 AndAlso Not IsVowel(current - 1) Then
                    Add("K")
                    current += 2
                    Return
                End If

                ' "GHISLANE", "GHIRADELLI".
                If current = 0 Then
                    If CharAt(current + 2) = "I"c Then
                        Add("J")
                    Else
                        Add("K")
                    End If
                    current += 2
                    Return
                End If

                ' Parker's rule: "HUGH", "BOUGH", "BROUGHTON" are silent.
                If (current > 1 AndAlso StringAt(current - 2, 1, "B", "H", "D")) OrElse _
                   (current > 2 AndAlso StringAt(current - 3, 1, "B", "H", "D")) OrElse _
                   (current > 3 AndAlso StringAt(current - 4, 1, "B", "H")) Then
                    current += 2
                    Return
                End If

                ' "LAUGH", "MCLAUGHLIN", "COUGH", "ROUGH", "TOUGH".
                If current > 2 AndAlso CharAt(current - 1) = "U"c AndAlso StringAt(current - 3, 1, "C", "G", "L", "R", "T") Then
                    Add("F")
                ElseIf current > 0 AndAlso CharAt(current - 1) <> "I"c Then
                    Add("K")
                End If
                current += 2
                Return
            End If

            If NextIs("N"c) Then
                ' In "AGNES" the G at 1 follows an initial vowel, so the primary gets "KN" and the
                ' alternate "N", giving the keys "AKNS" and "ANS".
                If current = 1 AndAlso IsVowel(0) AndAlso Not slavoGermanic Then
                    Add("KN", "N")
                ElseIf Not StringAt(current + 2, 2, "EY") AndAlso Not NextIs("Y"c) AndAlso Not slavoGermanic Then
                    ' Not "CAGNEY".
                    Add("N", "KN")
                Else
                    Add("KN")
                End If
                current += 2
                Return
            End If

            ' "TAGLIARO".
            If StringAt(current + 1, 2, "LI") AndAlso Not slavoGermanic Then
                Add("KL", "L")
                current += 2
                Return
            End If

            ' -GES-, -GEP-, -GEL-, -GIE- at the start.
            If current = 0 AndAlso (NextIs("Y"c) OrElse _
               StringAt(current + 1, 2, "ES", "EP", "EB", "EL", "EY", "IB", "IL", "IN", "IE", "EI", "ER")) Then
                Add("K", "J")
                current += 2
                Return
            End If

            ' -GER-, -GY-, but not "DANGER", "RANGER", "MANGER", "-RGY-", "-OGY-".
            If (StringAt(current + 1, 2, "ER") OrElse NextIs("Y"c)) AndAlso _
               Not StringAt(0, 6, "DANGER", "RANGER", "MANGER") AndAlso _
               Not StringAt(current - 1, 1, "E", "I") AndAlso _
               Not StringAt(current - 1, 3, "RGY", "OGY") Then
                Add("K", "J")
                current += 2
                Return
            End If

            ' Italian, e.g. "BIAGGI".
            If StringAt(current + 1, 1, "E", "I", "Y") OrElse StringAt(current - 1, 4, "AGGI", "OGGI") Then
                If StringAt(0, 4, "VAN ", "VON ") OrElse StringAt(0, 3, "SCH") OrElse StringAt(current + 1, 2, "ET") Then
                    ' Obviously Germanic.
                    Add("K")
                ElseIf StringAt(current + 1, 4, "IER ") Then
                    ' French ending.
                    Add("J")
                Else
                    ' Elsewhere the soft J sound is the primary, with K as the alternate.
                    Add("J", "K")
                End If
                current += 2
                Return
            End If

            ' A double G is consumed at once and gives a single K.
            current += If(NextIs("G"c), 2, 1)
            Add("K")
        End Sub

        Private Sub EncodeJ()
            ' Spanish "JOSE", "SAN JACINTO".
            If StringAt(current, 4, "JOSE") OrElse StringAt(0, 4, "SAN ") Then
                ' For "JOSE" the padding makes CharAt(4) a space, so the J gives H and the S then
                ' gives S, for the keys "HS"; any J in a word beginning "SAN " also gives H.
                If (current = 0 AndAlso CharAt(current + 4) = " "c) OrElse StringAt(0, 4, "SAN ") Then
                    Add("H")
                Else
                    Add("J", "H")
                End If
                ' Only the J is consumed, so the letters after it go through the normal rules.
                current += 1
                Return
            End If

            If current = 0 AndAlso Not StringAt(current, 4, "JOSE") Then
                ' "YANKELOVICH" / "JANKELOWICZ".
                Add("J", "A")
            ElseIf IsVowel(current - 1) AndAlso Not slavoGermanic AndAlso (NextIs("A"c) OrElse NextIs("O"c)) Then
                ' Spanish "BAJADOR".
                Add("J", "H")
            ElseIf current = last Then
                ' A final J keeps its sound only in the primary.
                Add("J", " ")
            ElseIf Not StringAt(current + 1, 1, "L", "T", "K", "S", "N", "M", "B", "Z") AndAlso Not StringAt(current - 1, 1, "S", "K", "L") Then
                Add("J")
            End If

            current += If(NextIs("J"c), 2, 1)
        End Sub

        Private Sub EncodeS()
            ' "ISLAND", "ISLE", "CARLISLE", "CARLYSLE".
            If StringAt(current - 1, 3, "ISL", "YSL") Then
                ' The S is silent, and only current advances.
                current += 1
                Return
            End If

            If current = 0 AndAlso StringAt(current, 5, "SUGAR") Then
                Add("X", "S")
                ' Only the S is consumed; "UGAR" is then encoded by the normal rules.
                current += 1
                Return
            End If

            If StringAt(current, 2, "SH") Then
                ' Germanic.
                If StringAt(current + 1, 4, "HEIM", "HOEK", "HOLM", "HOLZ") Then
                    Add("S")
                Else
                    Add("X")
                End If
                current += 2
                Return
            End If

            ' Italian and Armenian.
            If StringAt(current, 3, "SIO", "SIA") OrElse StringAt(current, 4, "SIAN") Then
                If Not slavoGermanic Then
                    Add("S", "X")
                Else
                    Add("S")
                End If
                ' Three letters are consumed even for "SIAN", leaving the N to be encoded next.
                current += 3
                Return
            End If

            ' German and anglicised, e.g. "SMITH" matches "SCHMIDT", "SNIDER" matches "SCHNEIDER";
            ' also Slavic -SZ-.
            If (current = 0 AndAlso StringAt(current + 1, 1, "M", "N", "L", "W")) OrElse StringAt(current + 1, 1, "Z") Then
                Add("S", "X")
                ' SZ consumes both letters; an initial S before M, N, L or W consumes only itself.
                current += If(StringAt(current + 1, 1, "Z"), 2, 1)
                Return
            End If

            If StringAt(current, 2, "SC") Then
                ' Schlesinger's rule.
                If CharAt(current + 2) = "H"c Then
                    If StringAt(current + 3, 2, "OO", "ER", "EN", "UY", "ED", "EM") Then
                        ' Dutch, e.g. "SCHOOL", "SCHOONER"; "SCHERMERHORN", "SCHENKER".
                        If StringAt(current + 3, 2, "ER", "EN") Then
                            Add("X", "SK")
                        Else
                            Add("SK")
                        End If
                    ElseIf current = 0 AndAlso Not IsVowel(3) AndAlso CharAt(3) <> "W"c Then
                        Add("X", "S")
                    Else
                        Add("X")
                    End If
                    current += 3
                    Return
                End If

                ' SC before I, E or Y sounds as S, and otherwise as SK.
                If StringAt(current + 2, 1, "I", "E", "Y") Then
                    Add("S")
                Else
                    Add("SK")
                End If
                current += 3
                Return
            End If

            ' French final S, e.g. "RESNAIS", "ARTOIS".
            If current = last AndAlso StringAt(current - 2, 2, "AI", "OI") Then
                Add("", "S")
            Else
                Add("S")
            End If
            ' A following S or Z is absorbed.
            current += If(StringAt(current + 1, 1, "S", "Z"), 2, 1)
        End Sub

        Private Sub EncodeW()
            If StringAt(current, 2, "WR") Then
                Add("R")
                current += 2
                Return
            End If

            ' This start rule adds only the A sound and leaves current where it is, so the checks
            ' below still run on the same W.
            If current = 0 AndAlso (IsVowel(current + 1) OrElse StringAt(current, 2, "WH")) Then
                ' "WASSERMAN" matches "VASSERMAN"; "UOMO" matches "WOMO".
                If IsVowel(current + 1) Then
                    ' For "WASSERMAN" the W gives "A"/"F", then S, R and M fill both keys, giving
                    ' "ASRM" and "FSRM".
                    Add("A", "F")
                Else
                    Add("A")
                End If
            End If

            ' "ARNOW" matches "ARNOFF".
            If (current = last AndAlso IsVowel(current - 1)) OrElse _
               StringAt(current - 1, 5, "EWSKI", "EWSKY", "OWSKI", "OWSKY") OrElse StringAt(0, 3, "SCH") Then
                Add("", "F")
                current += 1
                Return
            End If

            ' Polish, e.g. "FILIPOWICZ".
            If StringAt(current, 4, "WICZ", "WITZ") Then
                ' All four letters are consumed.
                Add("TS", "FX")
                current += 4
                Return
            End If

            ' Any other W adds nothing.
            current += 1
        End Sub

    End Class

End Module
