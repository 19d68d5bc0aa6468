' Computes the same edit distance as the character version, but over arrays of words, comparing
' whole elements. WER resets the shared counters, calls LevenshteinDistanceWords, then fills
' EditRateWord and the report text WEROP for callers to read afterwards. Unlike the character
' version it reports no progress while filling the matrix.
Option Explicit On
Module modWER
    Public distanceWord As Integer
    Public insertionsWord As Integer
    Public deletionsWord As Integer
    Public replacementsWord As Integer

    Public EditRateWord As Double
    Public WEROP As String

    ''' <summary>
    ''' As in CER, the arguments are swapped: the second array becomes words1, so deletions count
    ''' its words with no match in the first array and insertions the reverse.
    ''' </summary>
    Public Sub WER(ByVal str2() As String, ByVal str1() As String)
        distanceWord = 0
        insertionsWord = 0
        deletionsWord = 0
        replacementsWord = 0

        distanceWord = LevenshteinDistanceWords(str1, str2, insertionsWord, deletionsWord, replacementsWord)
        ' -2 marks out of memory and is copied into every count; EditRateWord keeps its previous
        ' value.
        If distanceWord = -2 Then
            insertionsWord = -2
            deletionsWord = -2
            replacementsWord = -2
            WEROP = "Can not calculate Word Edit distance, System Out of Memory!"
        Else
            ' The rate divides by the longer word count: 2 edits between arrays of 4 and 5 words
            ' gives 2 / 5 = 0.4.
            EditRateWord = Math.Round(distanceWord / Math.Max(str1.Length, str2.Length), 3)
            WEROP = "Word Edit Distance: " & distanceWord & vbCrLf & _
            "Insertions: " & insertionsWord & _
            "     Deletions: " & deletionsWord & _
            "     Replacements: " & replacementsWord & vbCrLf & _
            "Word Edit Rate: " & EditRateWord
        End If
    End Sub

    Public Function LevenshteinDistanceWords(ByVal words1() As String, ByVal words2() As String, ByRef insertions As Integer, ByRef deletions As Integer, ByRef replacements As Integer) As Integer
        Try
            Dim n As Integer = words1.Length
            Dim m As Integer = words2.Length
            ' Memory is (n+1) by (m+1) integers, so 10,000 words on each side already needs about
            ' 100 million cells.
            Dim d(n, m) As Integer
            For i = 0 To n
                d(i, 0) = i
            Next

            For j = 0 To m
                d(0, j) = j
            Next


            For i = 1 To n
                For j = 1 To m

                    ' A word counts as unchanged only when the whole element is equal under the
                    ' string = operator; near matches cost a full replacement.
                    If (words1(i - 1) = words2(j - 1)) Then d(i, j) = d(i - 1, j - 1) Else d(i, j) = Math.Min(Math.Min(d(i - 1, j) + 1, d(i, j - 1) + 1), d(i - 1, j - 1) + 1)
                Next
            Next

            'For Result Output**********************************************************
            Dim i1 As Integer = n
            Dim j1 As Integer = m
            insertions = 0
            deletions = 0
            replacements = 0

            'To walk through the matrix using some conditions
            While (i1 > 0 Or j1 > 0)
                ' The walk uses the same tie order as the character version, preferring a
                ' replacement over a deletion or insertion, and the counts add up to d(n, m).
                If i1 > 0 AndAlso j1 > 0 AndAlso words1(i1 - 1) = words2(j1 - 1) Then
                    i1 -= 1
                    j1 -= 1

                ElseIf i1 > 0 AndAlso j1 > 0 AndAlso d(i1, j1) = d(i1 - 1, j1 - 1) + 1 Then

                    replacements += 1
                    i1 -= 1
                    j1 -= 1


                ElseIf i1 > 0 AndAlso d(i1, j1) = d(i1 - 1, j1) + 1 Then
                    deletions += 1
                    i1 -= 1

                ElseIf j1 > 0 AndAlso d(i1, j1) = d(i1, j1 - 1) + 1 Then
                    insertions += 1
                    j1 -= 1

                End If
            End While

            Return d(n, m)

        Catch ex As Exception
            ' Only an out-of-memory failure is turned into -2, the value WER checks for.
            If ex.ToString.StartsWith("System.OutOfMemoryException") Then
                Return -2
            End If
        End Try
    End Function

End Module
