' Case-insensitive fuzzy word matching: both public functions split text into lower-cased words
' and compare each with the lower-cased term, either by edit distance from LevenshteinDistance in
' SearchMode 1 or by PhoneticEncoder codes in SearchMode 2. CountMatchingWords returns the number
' of matching words, while BuildHighlightPattern returns a regex alternation of the distinct
' matches. Words exactly equal to the term skip both tests, and the caller's flag alone decides
' whether they are counted or included.
Imports System.Text.RegularExpressions

Module TextMatcher

   ''' <summary>
   ''' Separators that split text into words; two adjacent separators yield an empty word, which is
   ''' why later checks test tmp.Length.
   ''' </summary>
   Private wordSplitChars() As Char = {" "c, Microsoft.VisualBasic.vbCr, Microsoft.VisualBasic.vbLf, Microsoft.VisualBasic.vbTab, _
                                            ","c, "."c, "!"c, "?"c, ";"c, ")"c, "("c, "'"c, """"c}


   ''' <summary>
   ''' Counts words of txt, ignoring case, that equal str (only when countExact), lie within
   ''' maxDistance edits (SearchMode 1) or share a phonetic code (SearchMode 2).
   ''' </summary>
   Public Function CountMatchingWords(ByVal txt As String, ByVal str As String, _
                                   ByVal maxDistance As Integer, ByVal countExact As Boolean, ByVal SearchMode As Integer) As Integer
      Dim i As Integer = 0
      Dim words() As String = txt.Split(wordSplitChars)
      str = str.ToLower
      Dim st As PhoneticEncoder.PhoneticCode = Nothing

      If SearchMode = 2 Then
         ' The term is encoded once before the loop; st stays Nothing in mode 1, where it is never
         ' read.
         st = PhoneticEncoder.Encode(str)
      End If


      'test words phonetically
      Dim d As Integer
      Dim w As PhoneticEncoder.PhoneticCode
      For Each tmp As String In words
         tmp = tmp.ToLower
         ' An exact word never reaches the distance or phonetic test, so countExact alone decides
         ' whether it is counted.
         If tmp = str Then
            If countExact Then
               i += 1
            End If
         Else
            Select Case SearchMode
               Case 1
                  d = LevenshteinDistance(tmp, str)
                  If d <= maxDistance And tmp.Length > 0 Then
                     i += 1
                  End If
               Case 2
                  w = PhoneticEncoder.Encode(tmp)
                  ' A word matches when either code of the term equals either code of the word.
                  If st.Primary = w.Primary Or st.Primary = w.Alternate Then
                     i += 1
                  ElseIf st.Alternate = w.Primary Or st.Alternate = w.Alternate Then
                     i += 1
                  End If

            End Select

         End If

      Next
      Return i

   End Function

   Public Function BuildHighlightPattern(ByVal txt As String, ByVal str As String, _
                              ByVal maxDistance As Integer, ByVal includeExact As Boolean, ByVal SearchMode As Integer) As String
      Dim d As Integer
      Dim pattern As String = String.Empty
      Dim alreadyfoundstrings As New ArrayList
      Dim words() As String = txt.Split(wordSplitChars)
      str = str.ToLower
      Dim st As PhoneticEncoder.PhoneticCode = Nothing

      If SearchMode = 2 Then
         st = PhoneticEncoder.Encode(str)
      End If


      'test words phonetically
      Dim w As PhoneticEncoder.PhoneticCode
      For Each tmp As String In words
         tmp = tmp.ToLower
         If tmp = str Then
            If includeExact = True Then
               ' Distance 0 passes any non-negative maxDistance, so the exact word joins the
               ' pattern.
               d = 0
            Else
               ' A value of 99 keeps exact matches out of the pattern unless maxDistance is 99 or
               ' more.
               d = 99
            End If
         Else
            Select Case SearchMode
               Case 1
                  d = LevenshteinDistance(tmp, str)
               Case 2
                  w = PhoneticEncoder.Encode(tmp)
                  If st.Primary = w.Primary Or st.Primary = w.Alternate Then
                     d = 0
                  ElseIf st.Alternate = w.Primary Or st.Alternate = w.Alternate Then
                     d = 0
                  Else
                     d = 99
                  End If
            End Select
         End If


         If d <= maxDistance And tmp.Length > 0 Then
            ' Each distinct word enters the pattern once; for example, 'cot cot cut' with term
            ' 'cat' and maxDistance 1 gives 'cot|cut'.
            If alreadyfoundstrings.Contains(tmp) = False Then
               If pattern <> String.Empty Then
                  pattern &= "|" 'or
               End If

               ' A word with no letter, digit or underscore is wrapped in double-quote characters
               ' inside the pattern.
               If Regex.IsMatch(tmp, "[\w]+") = False Then
                  pattern &= """" & Regex.Escape(tmp) & """"
               Else
                  ' Escaping keeps regex metacharacters literal, so 'c++' becomes 'c\+\+'.
                  pattern &= Regex.Escape(tmp)
               End If
               alreadyfoundstrings.Add(tmp)
            End If
         End If
      Next


      Return pattern
   End Function


   Public Function LevenshteinDistance(ByVal s1 As String, ByVal s2 As String) As Integer
      Dim l1, l2, i, j As Integer
      Dim x1, x2 As String
      Dim cost As Integer
      Dim cost_array(,) As Integer

      l1 = s1.Length
      l2 = s2.Length
      ' An empty string is as far from the other string as that string's length.
      If l1 = 0 Then
         LevenshteinDistance = l2
      ElseIf l2 = 0 Then
         LevenshteinDistance = l1
      Else

         ' Cell (i, j) holds the distance between the first i characters of s1 and the first j of
         ' s2; row and column 0 count pure deletions or insertions.
         ReDim cost_array(l1, l2)

         For i = 0 To l1
            cost_array(i, 0) = i
         Next
         For i = 0 To l2
            cost_array(0, i) = i
         Next

         For i = 1 To l1

            x1 = s1.Substring(i - 1, 1)
            For j = 1 To l2

               x2 = s2.Substring(j - 1, 1)

               If x1 = x2 Then
                  cost = 0
               Else
                  cost = 1
               End If

               ' Takes the cheapest of deleting from s1, inserting into s1 or substituting, where
               ' substitution is free when the characters match.
               cost_array(i, j) = Math.Min(Math.Min(cost_array(i - 1, j) + 1, _
                                                  cost_array(i, j - 1) + 1), _
                                                     cost_array(i - 1, j - 1) + cost)

               ' Counts an adjacent transposition as one edit: for 'ab' against 'ba', the cell
               ' reaches 2 by substitution, then cell (0,0) plus cost 1 lowers it to 1.
               If i > 1 And j > 1 Then
                  If s1.Substring(i - 1, 1) = s2.Substring(j - 2, 1) And _
                     s1.Substring(i - 2, 1) = s2.Substring(j - 1, 1) Then

                     cost_array(i, j) = Math.Min(cost_array(i, j), _
                            cost_array(i - 2, j - 2) + cost)
                  End If
               End If


            Next
         Next
         LevenshteinDistance = cost_array(l1, l2)
      End If
   End Function
End Module
