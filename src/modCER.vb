' Computes the character-level Levenshtein edit distance between two strings and splits it into
' insertion, deletion and replacement counts. CER resets the shared public counters, calls
' LevenshteinDistance, then derives the edit rate and builds the report text in CEROP, so callers
' read these module fields after CER returns. LevenshteinDistance fills a full dynamic-programming
' matrix, can write row progress to a label on frmValdavio chosen by opt, then walks back from the
' bottom-right cell to classify each edit.
Imports System.Windows.Forms

Module modCER
    Public distanceChar As Integer
    Public insertionsChar As Integer
    Public deletionsChar As Integer
    Public replacementsChar As Integer

    Public EditRateChar As Double
    Public CEROP As String

    Delegate Sub SetLabelText_Delegate(ByVal Label As Label, ByVal [text] As String)
    ''' <summary>
    ''' When called off the UI thread it re-invokes itself through frmValdavio, so the second pass
    ''' runs on that thread and takes the Else branch; any exception is swallowed.
    ''' </summary>
    Private Sub SetLabelText_ThreadSafe(ByVal Label As Label, ByVal [text] As String)
        Try
            If Label.InvokeRequired Then
                Dim d As New SetLabelText_Delegate(AddressOf SetLabelText_ThreadSafe)
                frmValdavio.Invoke(d, New Object() {Label, [text]})
            Else
                Label.Text = [text]
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The arguments are swapped on the way in: the second argument becomes str1 of
    ''' LevenshteinDistance, so deletions count its characters missing from the first argument and
    ''' insertions the reverse.
    ''' </summary>
    Public Sub CER(ByVal str2 As String, ByVal str1 As String, ByVal opt As Int16)
        distanceChar = 0
        insertionsChar = 0
        deletionsChar = 0
        replacementsChar = 0

        distanceChar = LevenshteinDistance(str1, str2, insertionsChar, deletionsChar, replacementsChar, opt)
        ' -2 marks out of memory and is copied into every count; EditRateChar keeps its previous
        ' value.
        If distanceChar = -2 Then
            insertionsChar = -2
            deletionsChar = -2
            replacementsChar = -2
            CEROP = "Can not calculate Charcater Edit distance, System Out of Memory!"
        Else
            ' The rate is the distance over the longer length, rounded to three places: "abc"
            ' against "abd" gives 1 / 3 = 0.333.
            EditRateChar = Math.Round(distanceChar / Math.Max(str1.Length, str2.Length), 3)
            CEROP = "Character Edit Distance: " & distanceChar & vbCrLf & _
            "Insertions: " & insertionsChar & _
            "     Deletions: " & deletionsChar & _
            "     Replacements: " & replacementsChar & vbCrLf & _
            "Character Edit Rate: " & EditRateChar
        End If
    End Sub

    Public Function LevenshteinDistance(ByVal str1 As String, ByVal str2 As String, ByRef insertions As Integer, ByRef deletions As Integer, ByRef replacements As Integer, ByVal opt As Int16) As Integer
        Try
            Dim n As Integer = str1.Length
            Dim m As Integer = str2.Length
            ' The matrix is (n+1) by (m+1), so memory grows with the product of the two lengths,
            ' which is where an OutOfMemoryException can arise; d(i, j) holds the distance between
            ' the first i characters of str1 and the first j of str2.
            Dim d(n, m) As Integer
            For i = 0 To n
                d(i, 0) = i
            Next

            For j = 0 To m
                d(0, j) = j
            Next


            For i = 1 To n
                For j = 1 To m

                    ' Equal characters carry the diagonal cost over unchanged; otherwise the cell
                    ' is one more than the cheapest of deletion (above), insertion (left) or
                    ' replacement (diagonal).
                    If (str1(i - 1) = str2(j - 1)) Then d(i, j) = d(i - 1, j - 1) Else d(i, j) = Math.Min(Math.Min(d(i - 1, j) + 1, d(i, j - 1) + 1), d(i - 1, j - 1) + 1)

                Next

                ' Progress is written once per finished row; opt 1 or 2 picks the label and any
                ' other value shows nothing.
                If opt = 1 Then
                    frmValdavio.lblOP.Text = "Computing: " & i & "/" & n
                ElseIf opt = 2 Then
                    frmValdavio.lblFile.Text = "Computing: " & i & "/" & n
                End If

            Next

            'For Result Output**********************************************************
            Dim i1 As Integer = n
            Dim j1 As Integer = m
            insertions = 0
            deletions = 0
            replacements = 0

            'To walk through the matrix using some conditions
            While (i1 > 0 Or j1 > 0)
                ' Checks run in a fixed order of match, replacement, deletion, insertion, so on
                ' ties a replacement is counted first, and the three counts sum to d(n, m); for
                ' str1 "ab" and str2 "abc", cell (2,3) holds 1 and only d(2,2)+1 fits, giving one
                ' insertion and then two matches.
                If i1 > 0 AndAlso j1 > 0 AndAlso str1(i1 - 1) = str2(j1 - 1) Then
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
            ' The failure is recognised by the type name at the start of the exception text, and
            ' -2 is the value CER checks for.
            If ex.ToString.StartsWith("System.OutOfMemoryException") Then
                Return -2
            End If
        End Try
    End Function

End Module
