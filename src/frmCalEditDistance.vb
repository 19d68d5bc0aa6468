' Computes the edit distance between two texts, once over characters and once over space-separated
' words, and counts the insert, remove and replace steps along one optimal path. Each calculation
' fills a DataTable in which row 0 and column 0 hold the costs against an empty prefix. Every
' other cell takes the diagonal on a match, or one plus its smallest neighbour. The table is shown
' in dgv, and BackTrack then walks from the bottom-right cell back to a zero, adding to the shared
' Insert, Remove and Replace fields. The file button starts a background worker that reads
' tab-separated pairs, runs the character calculation for each pair on the form's thread and
' writes a tab-separated report.
Imports System.IO
Public Class frmCalEditDistance

    ''' <summary>
    ''' BackTrack adds to these counters, and the shown code reads Insert, Remove and Replace right
    ''' after it returns. Because every run shares them, each calculation resets them first.
    ''' </summary>
    Private Insert, Remove, Replace, InsertW, RemoveW, ReplaceW As Integer
    Private Sub cmdCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculate.Click
        ' Order matters here: calculateCED replaces Label1.Text and calculateWED appends to it, so
        ' the grid ends up showing the word table.
        calculateCED(str1.Text.Trim(), str2.Text.Trim())
        calculateWED(str1.Text.Trim(), str2.Text.Trim())

    End Sub

    ''' <summary>
    ''' Columns follow s1 and rows follow s2, each one longer than its string to allow for the empty
    ''' prefix, so "cat" against "cut" gives a 4 by 4 table whose bottom-right cell is 1.
    ''' </summary>
    Private Sub calculateCED(ByVal s1 As String, ByVal s2 As String)
        Insert = 0
        Remove = 0
        Replace = 0
        Dim dt As New DataTable
        '''''''''''''Input String'''''''''''''''''''''
        For x As Integer = 0 To s1.Length
            dt.Columns.Add()
        Next


        For y As Integer = 0 To s2.Length
            dt.Rows.Add()
        Next
        For x As Integer = 0 To dt.Rows.Count - 1
            For y As Integer = 0 To dt.Columns.Count - 1
                If x = 0 And y = 0 Then
                    dt.Rows(x)(y) = 0 ' 1st Row and 1st Column will be zero

                ElseIf x = 0 Then
                    dt.Rows(x)(y) = Val(dt.Rows(x)(y - 1)) + 1 ' Increment 1 for Rmoveing and adding Character
                ElseIf y = 0 Then
                    dt.Rows(x)(y) = Val(dt.Rows(x - 1)(y)) + 1 ' Increment 1 for Rmoveing and adding Character

                Else
                    ' Cell (x, y) compares the y-th character of s1 with the x-th character of s2,
                    ' and equal characters carry the diagonal cost over unchanged.
                    If s1.Chars(y - 1) = s2.Chars(x - 1) Then '' No Insertion Remove replace
                        dt.Rows(x)(y) = dt.Rows(x - 1)(y - 1)

                    Else

                        ' The neighbours passed are left, up and diagonal, and the cell costs one
                        ' edit more than the cheapest of them.
                        dt.Rows(x)(y) = 1 + FindMinimum(dt(x)(y - 1), dt(x - 1)(y), dt(x - 1)(y - 1)) ''' Calculated By Minimum Edit Distance


                    End If

                End If
            Next

        Next
        ' The error rate divides the distance by the longer length, so 1 edit over 3 characters
        ' shows 33.33…; two empty strings give 0/0, which shows as NaN.
        Dim maxLength As Integer = Math.Max(s1.Length, s2.Length)
        dgv.DataSource = dt
        ' BackTrack has to run before the label is built, because the label reads the counters
        ' that BackTrack fills.
        BackTrack(dt, dt.Rows.Count() - 1, dt.Columns.Count() - 1)
        Label1.Text = "Minimum Edit Distance Character: " & dt.Rows(dt.Rows.Count - 1)(dt.Columns.Count - 1) & vbCrLf & _
        "Insert: " & Insert.ToString() & vbCrLf & _
        "Remove: " & Remove.ToString() & vbCrLf & _
        "Replace: " & Replace.ToString() & vbCrLf & _
        "ErrorRate: " & ((Val(dt.Rows(dt.Rows.Count - 1)(dt.Columns.Count - 1))) / maxLength * 100).ToString()
    End Sub

    Private Sub calculateWED(ByVal s1 As String, ByVal s2 As String)
        Insert = 0
        Remove = 0
        Replace = 0
        ' Splitting is on single spaces, so two spaces in a row yield an empty word that is
        ' compared like any other word.
        Dim s1a() As String = s1.Trim().Split(" ")
        Dim s2a() As String = s2.Trim().Split(" ")

        Dim dt As New DataTable
        '''''''''''''Input String'''''''''''''''''''''
        For x As Integer = 0 To s1a.Length
            dt.Columns.Add()
        Next


        For y As Integer = 0 To s2a.Length
            dt.Rows.Add()
        Next
        For x As Integer = 0 To dt.Rows.Count - 1
            For y As Integer = 0 To dt.Columns.Count - 1
                If x = 0 And y = 0 Then
                    dt.Rows(x)(y) = 0 ' 1st Row and 1st Column will be zero

                ElseIf x = 0 Then
                    dt.Rows(x)(y) = Val(dt.Rows(x)(y - 1)) + 1 ' Increment 1 for Rmoveing and adding Character
                ElseIf y = 0 Then
                    dt.Rows(x)(y) = Val(dt.Rows(x - 1)(y)) + 1 ' Increment 1 for Rmoveing and adding Character

                Else
                    Dim a As String = s1a(y - 1).Trim()
                    Dim b As String = s2a(x - 1).Trim()

                    ' A whole word is one unit here, so any difference inside it costs a single
                    ' replace.
                    If a = b Then '' No Insertion Remove replace
                        dt.Rows(x)(y) = dt.Rows(x - 1)(y - 1)

                    Else

                        dt.Rows(x)(y) = 1 + FindMinimum(dt(x)(y - 1), dt(x - 1)(y), dt(x - 1)(y - 1)) ''' Calculated By Minimum Edit Distance


                    End If

                End If
            Next

        Next
        ' The rate here is in words: 1 differing word out of 4 shows 25.
        Dim maxLength As Integer = Math.Max(s1a.Length, s2a.Length)
        dgv.DataSource = dt
        BackTrack(dt, dt.Rows.Count() - 1, dt.Columns.Count() - 1)
        ' This appends to the character result that calculateCED has just written into Label1.
        Label1.Text = Label1.Text + vbCrLf + vbCrLf + "Minimum Edit Distance Words: " & dt.Rows(dt.Rows.Count - 1)(dt.Columns.Count - 1) & vbCrLf & _
        "Insert: " & Insert.ToString() & vbCrLf & _
        "Remove: " & Remove.ToString() & vbCrLf & _
        "Replace: " & Replace.ToString() & vbCrLf & _
       "ErrorRate: " & ((Val(dt.Rows(dt.Rows.Count - 1)(dt.Columns.Count - 1))) / maxLength * 100).ToString()

    End Sub

    ''' <summary>
    ''' Each call moves one step from cell (i, j) toward the top-left, stopping at a cell holding 0.
    ''' It tries up (counted as Remove), then left (Insert), then diagonal at one less (Replace),
    ''' then diagonal at equal cost (a match), and takes the first that fits. On ties, removes and
    ''' inserts are therefore counted before replaces.
    ''' </summary>
    Private Sub BackTrack(ByVal dt As DataTable, ByVal i As Integer, ByVal j As Integer)
        Dim current As Integer = Val(dt.Rows(i)(j))
        If current = 0 Then

            Exit Sub
        End If
        Dim up, leftValue, diag As Integer
        If (i > 0 And j > 0) Then ' when i and j both valid column
            up = Val(dt.Rows(i - 1)(j))
            leftValue = Val(dt.Rows(i)(j - 1))
            diag = Val(dt.Rows(i - 1)(j - 1))


        ElseIf (i = 0 And j > 0) Then ' when i = 0 and j is valid
            up = current
            leftValue = Val(dt.Rows(i)(j - 1))

        ElseIf (i > 0 And j = 0) Then ' when i is valid and j = 0
            up = Val(dt.Rows(i - 1)(j))
            leftValue = current


        End If
        If current = up + 1 Then

            Remove += 1
            BackTrack(dt, (i - 1), j)

        ElseIf current = leftValue + 1 Then

            Insert += 1
            BackTrack(dt, i, (j - 1))
        ElseIf current = (diag + 1) Then ' after addition of 1, it is replace
            Replace += 1
            BackTrack(dt, (i - 1), (j - 1))

        ElseIf (current = diag) Then ' this is replce and equal

            BackTrack(dt, (i - 1), (j - 1))
        End If
    End Sub

    ''' <summary>
    ''' Returns the smallest of the three values, and on ties the later argument is chosen: (2, 2,
    ''' 3) goes to the else branch and returns intRemove's 2, while (1, 3, 1) returns intReplace.
    ''' </summary>
    Private Function FindMinimum(ByVal intInsert As Integer, ByVal intRemove As Integer, ByVal intReplace As Integer)
        Dim intMin As Integer
        If (intInsert < intRemove) Then

            If (intInsert < intReplace) Then
                intMin = intInsert
            Else
                intMin = intReplace

            End If
        Else

            If (intRemove < intReplace) Then

                intMin = intRemove
            Else

                intMin = intReplace
            End If
        End If

        Return intMin

    End Function

    ''' <summary>
    ''' Runs off the form's thread and reads the whole input file. Each line is treated as an
    ''' original and an edited text separated by a tab, and one result row is collected per pair.
    ''' </summary>
    Private Sub bgwFromFile_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwFromFile.DoWork

        Dim sr As StreamReader = File.OpenText("D:\Maithili\pText.txt")
        Dim fileText As String = sr.ReadToEnd
        sr.Close()
        Dim dt As New DataTable
        dt.Columns.Add("Orignal")
        dt.Columns.Add("Edited")
        dt.Columns.Add("EditDistance")
        dt.Columns.Add("Insert")
        dt.Columns.Add("Remove")
        dt.Columns.Add("Replace")

        Dim s12 As String() = fileText.Trim.Split(vbCrLf)

        For i1 As Integer = 0 To s12.Length - 1
            Insert = 0
            Remove = 0
            Replace = 0
            ' A blank line or a line without a tab holds no pair and is passed over.
            Dim sa() As String = s12(i1).Trim.Split(vbTab)
            If sa.Length < 2 Then Continue For
            ' The form's own table and BackTrack count the pair, on the form's thread, with the
            ' edited text as s1 as in Calculate.
            Me.Invoke(New Action(Of String, String)(AddressOf calculateCED), sa(1), sa(0))
            dt.Rows.Add()
            dt.Rows(dt.Rows.Count - 1)(0) = sa(0)
            dt.Rows(dt.Rows.Count - 1)(1) = sa(1)
            ' The distance column is the sum of the steps BackTrack counted, not the value read
            ' from the table's corner.
            Dim ed As Integer = Insert + Remove + Replace
            dt.Rows(dt.Rows.Count - 1)(2) = ed
            dt.Rows(dt.Rows.Count - 1)(3) = Insert
            dt.Rows(dt.Rows.Count - 1)(4) = Remove
            dt.Rows(dt.Rows.Count - 1)(5) = Replace
            Insert = 0
            Remove = 0
            Replace = 0
            ' The total counts every line piece, including the skipped ones, so the counter runs
            ' up to the full length.
            SetLabelText_ThreadSafe(lblOutof, "Processing: " & (i1 + 1).ToString & "/" & s12.Length.ToString)
        Next

        Dim strw As String = ""
        For j1 As Integer = 0 To dt.Rows.Count - 1
            ' Each row becomes one tab-separated line preceded by a line break, and the Trim on
            ' writing removes the break before the first row.
            strw = strw + vbCrLf & dt(j1)(0) & vbTab & dt(j1)(1) & vbTab & dt(j1)(2) & vbTab & dt(j1)(3) & vbTab & dt(j1)(4) & vbTab & dt(j1)(5)
            SetLabelText_ThreadSafe(lblOutof, "OP Writing: " & (j1 + 1).ToString & "/" & dt.Rows.Count.ToString)
        Next

        ' This constructor overwrites the report file on each run.
        Dim sw As New StreamWriter("D:\Maithili\pTextEditDistance.txt")
        sw.Write(strw.ToString.Trim)
        sw.Close()

    End Sub
    Public Delegate Sub SetLabelText_Delegate(ByVal Label As Label, ByVal [text] As String)
    ''' <summary>
    ''' When called from the worker, the method passes itself to the form's thread with Invoke and
    ''' runs again there, where InvokeRequired is false. Any exception is discarded, so a progress
    ''' update cannot end the batch.
    ''' </summary>
    Private Sub SetLabelText_ThreadSafe(ByVal Label As Label, ByVal labelText As String)
        Try
            If Label.InvokeRequired Then
                Dim d As New SetLabelText_Delegate(AddressOf SetLabelText_ThreadSafe)
                Me.Invoke(d, New Object() {Label, labelText})
            Else
                Label.Text = labelText
            End If
        Catch

        End Try

    End Sub

   
    Private Sub cmdFromFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFromFile.Click
        ' A second click while the worker is still busy is ignored.
        If Not bgwFromFile.IsBusy Then bgwFromFile.RunWorkerAsync()


    End Sub

   
End Class
