''' <summary>
''' Compares an original text with a modified one and reports how far apart they are, by characters
''' and by words, for two typed strings, for two chosen .txt files, or for each .txt file in one
''' folder paired with the file of the same name in another. Opt selects the mode. The click
''' handlers load the texts into the shared fields s1 (modified), s2 (original) and their word
''' arrays str1list and str2list, reset the two finished flags, and then start bgw. bgw_DoWork
''' starts bgwCER and bgwWER, waits until both flags are set, and sends the resulting text to a
''' label through SetLabelText_ThreadSafe. In folder mode it repeats this for each file and adds one
''' row per file to dtOP, then writes "Completed" to lblFile, whose TextChanged handler binds the
''' table to dgv for viewing and CSV export.
''' </summary>
Public Class frmValdavio
    ''' <summary>
    ''' Holds one row per original file in folder mode. Its eleven columns are rebuilt in
    ''' cmdCalculateFiles_Click and filled by index in bgw_DoWork, so the column order there and the
    ''' indexes 0 to 10 must agree.
    ''' </summary>
    Dim dtOP As New DataTable
    Dim OP As String
    Dim bgwFinished As Short = 0
    ''' <summary>
    ''' Set by bgwCER_DoWork once CER returns, and cleared by the click handlers before bgw starts.
    ''' bgw_DoWork waits on it, so it must be False before each run or the wait ends at once on
    ''' stale results.
    ''' </summary>
    Dim bgwCERFinished As Boolean = False
    ''' <summary>
    ''' Plays the same role as bgwCERFinished, for bgwWER and WER.
    ''' </summary>
    Dim bgwWERFinished As Boolean = False
    Dim EDCER As Integer        'Edit distance by characters
    Dim EDWER As Integer        'Edit Diatance by words
    Dim PerformOn As String = ""
    ''' <summary>
    ''' Full paths of the .txt files in the original folder, read by bgw_DoWork in folder mode.
    ''' cmdCalculateFiles_Click reloads it from the original folder before each folder run.
    ''' </summary>
    Dim txtfilelist() As String
    ''' <summary>
    ''' Copied at the start of a folder run. Each modified file path is built by replacing the text
    ''' of txtOFolderPath with the text of txtMFolderPath.
    ''' </summary>
    Dim txtOFolderPath As String
    Dim txtMFolderPath As String
    ''' <summary>
    ''' Mode read by bgw_DoWork: 1 for typed text, 2 for one pair of files, 3 for folders. The radio
    ''' button handlers set it.
    ''' </summary>
    Dim Opt As Short
    Dim s1 As String            'String 1(modified)
    ''' <summary>
    ''' Original text, paired with s1. In every mode the workers see the modified text in s1 and the
    ''' original in s2.
    ''' </summary>
    Dim s2 As String
    ''' <summary>
    ''' Words of s1 and s2. Whitespace runs are collapsed to single spaces first, so splitting on a
    ''' space gives no empty words unless the whole text is empty.
    ''' </summary>
    Dim str1list() As String
    Dim str2list() As String
    ''' <summary>
    ''' Start folder for the browse dialogs. It is set to the application folder on load and moves
    ''' to each original folder picked.
    ''' </summary>
    Dim systemFolderPath As String
    Dim OFile As String
    Dim TFile As String
    Dim title As String = "ಮೇಯ|മേയ|मेय|মেয|మేయ|મેય|ਮੇਯ|ମେଯ|மேய|mēẏa"
    ''' <summary>
    ''' Tooltip titles, one per pipe-separated entry of title. TTPtitleChange steps through them
    ''' with titleIndex.
    ''' </summary>
    Dim ttpTS() As String = title.Split("|")
    Dim titleIndex As Short = 0

    ''' <summary>
    ''' Runs both when rbFiles becomes checked and when it becomes unchecked. The unchecked branch
    ''' returns to typed-text mode and clears every file result; the checked branch picks mode 2 or
    ''' 3 from the browse buttons.
    ''' </summary>
    Private Sub rbFiles_CheckedChanged(sender As Object, e As EventArgs) Handles rbFiles.CheckedChanged
        SplitContainer2.Panel2Collapsed = False
        SplitContainer2.Panel1Collapsed = True

        If rbFiles.Checked = False Then
            Opt = 1
            SplitContainer3.Panel2Collapsed = True
            ' A SplitContainer keeps one panel shown, so collapsing Panel2 here, after Panel1 was
            ' collapsed above, expands Panel1 again.
            SplitContainer2.Panel2Collapsed = True
            dtOP.Rows.Clear()
            SplitContainer4.Panel2Collapsed = True
            dgv.Visible = False
            cmdExport.Visible = False
            lblFile.Text = ""
            txtMFile.Text = ""
            txtOFile.Text = ""
        Else
            If rbBrowseFile.Checked = True Then
                Opt = 2
            ElseIf rbBrowseFolder.Checked = True Then
                Opt = 3
            ElseIf rbBrowseFile.Checked = False And rbBrowseFolder.Checked = False Then
                ' Checking rbBrowseFile raises its own CheckedChanged, which also sets Opt to 2
                ' and clears both path boxes and the result grid.
                rbBrowseFile.Checked = True
                Opt = 2
            End If

            SplitContainer3.Panel2Collapsed = False
            SplitContainer2.Panel1Collapsed = True
        End If

    End Sub

    ''' <summary>
    ''' Entry point for text mode. The button is disabled here and turned back on by
    ''' lblOP_TextChanged as soon as lblOP shows anything other than the processing message,
    ''' including the early exit below and the result written later by bgw.
    ''' </summary>
    Private Sub cmdCalculate_Click(sender As Object, e As EventArgs) Handles cmdCalculate.Click
        cmdCalculate.Enabled = False
        lblOP.Text = "Processing...!!"
        If str1.Text.Trim.Length = 0 And str2.Text.Trim.Length = 0 Then
            lblOP.Text = "No Text to compare"
            Exit Sub
        End If

        bgwCERFinished = False
        bgwWERFinished = False
        ' Trims and folds every run of whitespace (spaces, tabs, line breaks) into one space, so
        ' "a  b" followed by a line break and "c" becomes "a b c" and splits into three words.
        s1 = System.Text.RegularExpressions.Regex.Replace(str1.Text.Trim, "\s+", " ")
        s2 = System.Text.RegularExpressions.Regex.Replace(str2.Text.Trim, "\s+", " ")

        If s1.Length > 0 And s2.Length > 0 Then
            str1list = s1.Split(" ")
            str2list = s2.Split(" ")
            ' bgw reads Opt, s1, s2 and both word arrays from the fields, so they must all be set
            ' before this call.
            bgw.RunWorkerAsync()

        ElseIf (s1.Length = 0 And s2.Length = 0) Then
            SetLabelText_ThreadSafe(lblOP, "Both are empty strings")
            cmdCalculate.Enabled = True

        ElseIf s2.Length = 0 Then
            SetLabelText_ThreadSafe(lblOP, "Orignal text is an empty string")
            cmdCalculate.Enabled = True

        ElseIf s1.Length = 0 Then
            SetLabelText_ThreadSafe(lblOP, "Modified text is an empty string")
            cmdCalculate.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Levenshtein distance between two strings, counting single-character insertions, deletions
    ''' and substitutions at cost 1 each. distance(i, j) holds the cost of turning the first i
    ''' characters of word1 into the first j characters of word2. The array is (m + 1) by (n + 1)
    ''' because VB array bounds are upper indexes. Time and memory grow with m times n.
    ''' </summary>
    Public Function EditDistanceCER(word1 As String, word2 As String) As Integer
        Dim m, n As Integer

        m = word1.Length
        n = word2.Length
        Dim distance As Integer(,) = New Integer(m, n) {}


        ' First column and first row: turning a prefix into or out of an empty string costs its
        ' length, so an empty word1 returns n.
        For i = 0 To m
            distance(i, 0) = i
        Next

        For j = 0 To n
            distance(0, j) = j
        Next

        For i = 1 To m
            For j = 1 To n
                ' Chars compare by code value, so a difference in case counts as an edit.
                If word1(i - 1) = word2(j - 1) Then
                    distance(i, j) = distance(i - 1, j - 1)
                Else
                    ' Takes the cheapest of deletion, insertion or substitution, plus one. For
                    ' "ab" to "ac": d(1,1) = 0 from the match on 'a', then d(2,2) = 1 +
                    ' min(d(1,2)=1, d(2,1)=1, d(1,1)=0) = 1.
                    distance(i, j) = 1 + Min(distance(i - 1, j), distance(i, j - 1), distance(i - 1, j - 1))
                End If
            Next
        Next

        Return distance(m, n)
    End Function

    ''' <summary>
    ''' Used by both edit distance functions to pick the cheapest of the three neighbouring cells.
    ''' </summary>
    Public Function Min(a As Integer, b As Integer, c As Integer) As Integer
        Return Math.Min(Math.Min(a, b), c)
    End Function

    ''' <summary>
    ''' Runs the same dynamic program as EditDistanceCER, with whole words as the units. Two words
    ''' match only when the strings are equal; otherwise they cost one substitution. For
    ''' {"the","cat"} to {"the","hat"}, d(2,2) = 1 + min(1, 1, 0) = 1.
    ''' </summary>
    Public Function EditDistanceWER(word1 As String(), word2 As String()) As Integer
        Dim m, n As Integer

        m = word1.Length
        n = word2.Length
        Dim distance As Integer(,) = New Integer(m, n) {}


        For i = 0 To m
            distance(i, 0) = i
        Next

        For j = 0 To n
            distance(0, j) = j
        Next

        For i = 1 To m
            For j = 1 To n
                If word1(i - 1) = word2(j - 1) Then
                    distance(i, j) = distance(i - 1, j - 1)
                Else
                    distance(i, j) = 1 + Min(distance(i - 1, j), distance(i, j - 1), distance(i - 1, j - 1))
                End If
            Next
        Next

        Return distance(m, n)

    End Function

    ''' <summary>
    ''' Returns the smallest of three values, boxed as Object. When intInsert equals intRemove, the
    ''' second branch compares intRemove with intReplace, and a tie there returns intReplace. For
    ''' (2, 2, 2) the result is 2, taken from intReplace.
    ''' </summary>
    Private Function FindMinimum(intInsert As Integer, intRemove As Integer, intReplace As Integer) As Object
        Dim IntRes As Integer

        If intInsert < intRemove Then
            If intInsert < intReplace Then
                IntRes = intInsert
            Else
                IntRes = intReplace
            End If
        Else
            If intRemove < intReplace Then
                IntRes = intRemove
            Else
                IntRes = intReplace
            End If
        End If
        Return IntRes


    End Function

    ''' <summary>
    ''' Runs on a pool thread. The flag is the only signal bgw_DoWork waits on, and it is set only
    ''' after CER returns, so the CER outputs are in place before that wait ends.
    ''' </summary>
    Private Sub bgwCER_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwCER.DoWork
        CER(s1, s2, Opt)
        bgwCERFinished = True
    End Sub

    Private Sub bgwWER_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwWER.DoWork
        WER(str1list, str2list)
        bgwWERFinished = True
    End Sub

    ''' <summary>
    ''' Clears any earlier folder results before the dialog opens, so they are gone even if the
    ''' dialog is cancelled.
    ''' </summary>
    Private Sub cmdBrowseOriginal_Click(sender As Object, e As EventArgs) Handles cmdBrowseOriginal.Click
        dgv.Visible = False
        dtOP.Rows.Clear()
        SplitContainer4.Panel2Collapsed = True
        cmdExport.Visible = False
        lblFile.Text = ""
        If rbBrowseFolder.Checked = True Then

            Dim FolderBrowser As New System.Windows.Forms.FolderBrowserDialog()
            FolderBrowser.ShowNewFolderButton = False
            FolderBrowser.SelectedPath = systemFolderPath
            If FolderBrowser.ShowDialog = vbOK Then
                txtOFile.Text = FolderBrowser.SelectedPath
                systemFolderPath = FolderBrowser.SelectedPath
                ' Lists top-level .txt files only. cmdCalculateFiles_Click lists the folder again
                ' before a run, so this list is replaced then.
                txtfilelist = System.IO.Directory.GetFiles(systemFolderPath, "*.txt", IO.SearchOption.TopDirectoryOnly)

            Else
                Exit Sub
            End If
        Else
            Dim ofdText As New OpenFileDialog
            ofdText.Filter = "Text files (*.txt)|*.txt"
            ofdText.FilterIndex = 1
            ofdText.RestoreDirectory = True

            If ofdText.ShowDialog() = DialogResult.OK Then
                txtOFile.Text = ofdText.FileName
                ' Cuts the list to one entry holding the current start folder. File mode reads its
                ' paths from txtOFile and txtMFile, not from this list.
                ReDim Preserve txtfilelist(0)
                txtfilelist(0) = systemFolderPath
            Else
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like cmdBrowseOriginal_Click but fills txtMFile. A folder picked here does not move
    ''' systemFolderPath.
    ''' </summary>
    Private Sub cmdBrowseModified_Click(sender As Object, e As EventArgs) Handles cmdBrowseModified.Click
        dgv.Visible = False
        dtOP.Rows.Clear()
        SplitContainer4.Panel2Collapsed = True
        cmdExport.Visible = False
        lblFile.Text = ""
        If rbBrowseFolder.Checked = True Then

            Dim FolderBrowser As New System.Windows.Forms.FolderBrowserDialog()
            FolderBrowser.ShowNewFolderButton = False
            FolderBrowser.SelectedPath = systemFolderPath

            If FolderBrowser.ShowDialog = vbOK Then
                txtMFile.Text = FolderBrowser.SelectedPath

            Else
                Exit Sub
            End If
        Else
            Dim ofdText As New OpenFileDialog
            ofdText.Filter = "Text files (*.txt)|*.txt"
            ofdText.FilterIndex = 1
            ofdText.RestoreDirectory = True

            If ofdText.ShowDialog() = DialogResult.OK Then
                txtMFile.Text = ofdText.FileName
                ReDim Preserve txtfilelist(0)
                txtfilelist(0) = systemFolderPath
            Else
                Exit Sub
            End If
        End If
    End Sub

    Private Sub frmValdavio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        systemFolderPath = Application.StartupPath
    End Sub

    Private Sub rbText_CheckedChanged(sender As Object, e As EventArgs) Handles rbText.CheckedChanged
        If rbText.Checked = True Then
            Opt = 1
        End If

    End Sub

    Private Sub txtMFile_TextChanged(sender As Object, e As EventArgs) Handles txtMFile.TextChanged

    End Sub

    Private Sub txtOFile_TextChanged(sender As Object, e As EventArgs) Handles txtOFile.TextChanged

    End Sub

    ''' <summary>
    ''' Runs on a pool thread and coordinates the two workers. bgwCER and bgwWER run side by side
    ''' while this thread loops until their flags are set.
    ''' </summary>
    Private Sub bgw_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgw.DoWork
        '1----Compare two strings
        '2----Compare selected text files
        '3----Compare text files with same name
        If Opt = 1 Then
            bgwCER.RunWorkerAsync()
            bgwWER.RunWorkerAsync()
            ' Both waits must pass before CEROP and WEROP are read. Their order does not matter,
            ' since both workers must finish.
            While Not bgwWERFinished
            End While
            While Not bgwCERFinished
            End While
            SetLabelText_ThreadSafe(lblOP, CEROP + vbNewLine + vbNewLine + WEROP)
        ElseIf Opt = 2 Then
            If s1.Length > 0 And s2.Length > 0 Then
                bgwCER.RunWorkerAsync()
                bgwWER.RunWorkerAsync()
                While Not bgwWERFinished

                End While
                While Not bgwCERFinished

                End While
                ' File mode writes to lblFile instead of lblOP. cmdCalculateFiles_Click already
                ' rejects empty files before starting, and the button comes back through
                ' bgw_RunWorkerCompleted.
                SetLabelText_ThreadSafe(lblFile, CEROP + vbNewLine + vbNewLine + WEROP)
            ElseIf s1.Length = 0 And s2.Length = 0 Then
                SetLabelText_ThreadSafe(lblFile, "Both are empty strings")
            ElseIf s1.Length = 0 Then
                SetLabelText_ThreadSafe(lblFile, "Orignal text is empty strings")
            ElseIf s2.Length = 0 Then
                SetLabelText_ThreadSafe(lblFile, "Modified text is empty strings")
            End If
        ElseIf Opt = 3 Then
            ' One pass per original file. The matching modified file is found by swapping the
            ' folder part of the path.
            For i = 0 To txtfilelist.Length - 1
                Dim oreader As IO.StreamReader
                oreader = IO.File.OpenText(txtfilelist(i))

                s1 = oreader.ReadToEnd.Trim
                oreader.Close()
                ' With original folder O and modified folder M, O\a.txt becomes M\a.txt.
                Dim modifiedFile As String = txtfilelist(i).Replace(txtOFolderPath, txtMFolderPath)
                Dim mfi As IO.FileInfo
                mfi = New IO.FileInfo(modifiedFile)
                ' If there is no counterpart in the modified folder, a row of -1 values is added
                ' below.
                If mfi.Exists Then
                    Dim mreader As IO.StreamReader
                    mreader = IO.File.OpenText(modifiedFile)
                    s2 = mreader.ReadToEnd.Trim
                    mreader.Close()
                    s1 = System.Text.RegularExpressions.Regex.Replace(s1.Trim, "\s+", " ")
                    s2 = System.Text.RegularExpressions.Regex.Replace(s2.Trim, "\s+", " ")

                    ' The texts are split before the empty checks. An empty text splits into one
                    ' empty word, but those branches use only the word count of the non-empty
                    ' side.
                    str1list = s1.Split(" ")
                    str2list = s2.Split(" ")
                    If s1.Length > 0 And s2.Length > 0 Then
                        ' s1 holds the original here; the workers take s1 as the modified text, as
                        ' in the other modes, so the two texts trade places before they start.
                        Dim original As String = s1
                        s1 = s2
                        s2 = original
                        Dim originalWords() As String = str1list
                        str1list = str2list
                        str2list = originalWords
                        bgwCER.RunWorkerAsync()
                        bgwWER.RunWorkerAsync()
                        ' The flags are set inside DoWork, before each worker is free to start
                        ' again for the next file, so the waits also last while it is busy.
                        While Not bgwWERFinished Or bgwWER.IsBusy

                        End While
                        While Not bgwCERFinished Or bgwCER.IsBusy

                        End While

                        ' Results come from fields filled by CER and WER. dtOP is not bound to dgv
                        ' during the run, so rows are added from this thread and shown only once
                        ' "Completed" is written.
                        dtOP.Rows.Add()
                        ' Gives the file name relative to the original folder: removing O from
                        ' O\a.txt gives \a.txt, which is trimmed to a.txt.
                        dtOP.Rows(dtOP.Rows.Count - 1)(0) = txtfilelist(i).Replace(txtOFolderPath, "").Trim("\")
                        dtOP.Rows(dtOP.Rows.Count - 1)(1) = distanceChar
                        dtOP.Rows(dtOP.Rows.Count - 1)(2) = distanceWord
                        ' Rates are rounded to three decimals, so 0.33333 becomes 0.333.
                        dtOP.Rows(dtOP.Rows.Count - 1)(3) = Math.Round(EditRateChar, 3)
                        dtOP.Rows(dtOP.Rows.Count - 1)(4) = Math.Round(EditRateWord, 3)
                        dtOP.Rows(dtOP.Rows.Count - 1)(5) = insertionsChar
                        dtOP.Rows(dtOP.Rows.Count - 1)(6) = deletionsChar
                        dtOP.Rows(dtOP.Rows.Count - 1)(7) = replacementsChar
                        dtOP.Rows(dtOP.Rows.Count - 1)(8) = insertionsWord
                        dtOP.Rows(dtOP.Rows.Count - 1)(9) = deletionsWord
                        dtOP.Rows(dtOP.Rows.Count - 1)(10) = replacementsWord

                        ' The flags are cleared after the results are read, so the waits for the
                        ' next file block until fresh results arrive.
                        bgwCERFinished = False
                        bgwWERFinished = False

                    ElseIf s1.Length = 0 And s2.Length = 0 Then
                        dtOP.Rows.Add()
                        dtOP.Rows(dtOP.Rows.Count - 1)(0) = txtfilelist(i).Replace(txtOFolderPath, "").Trim("\")
                        dtOP.Rows(dtOP.Rows.Count - 1)(1) = 0
                        dtOP.Rows(dtOP.Rows.Count - 1)(2) = 0
                        dtOP.Rows(dtOP.Rows.Count - 1)(3) = 0
                        dtOP.Rows(dtOP.Rows.Count - 1)(4) = 0
                        dtOP.Rows(dtOP.Rows.Count - 1)(5) = 0
                        dtOP.Rows(dtOP.Rows.Count - 1)(6) = 0
                        dtOP.Rows(dtOP.Rows.Count - 1)(7) = 0
                        dtOP.Rows(dtOP.Rows.Count - 1)(8) = 0
                        dtOP.Rows(dtOP.Rows.Count - 1)(9) = 0
                        dtOP.Rows(dtOP.Rows.Count - 1)(10) = 0

                    ElseIf s1.Length = 0 Then
                        dtOP.Rows.Add()
                        dtOP.Rows(dtOP.Rows.Count - 1)(0) = txtfilelist(i).Replace(txtOFolderPath, "").Trim("\")
                        dtOP.Rows(dtOP.Rows.Count - 1)(1) = s2.Length
                        dtOP.Rows(dtOP.Rows.Count - 1)(2) = str2list.Length
                        dtOP.Rows(dtOP.Rows.Count - 1)(3) = 1
                        dtOP.Rows(dtOP.Rows.Count - 1)(4) = 1
                        dtOP.Rows(dtOP.Rows.Count - 1)(5) = s2.Length
                        dtOP.Rows(dtOP.Rows.Count - 1)(6) = 0
                        dtOP.Rows(dtOP.Rows.Count - 1)(7) = 0
                        dtOP.Rows(dtOP.Rows.Count - 1)(8) = str2list.Length
                        dtOP.Rows(dtOP.Rows.Count - 1)(9) = 0
                        dtOP.Rows(dtOP.Rows.Count - 1)(10) = 0

                    ElseIf s2.Length = 0 Then
                        dtOP.Rows.Add()
                        dtOP.Rows(dtOP.Rows.Count - 1)(0) = txtfilelist(i).Replace(txtOFolderPath, "").Trim("\")
                        dtOP.Rows(dtOP.Rows.Count - 1)(1) = s1.Length
                        dtOP.Rows(dtOP.Rows.Count - 1)(2) = str1list.Length
                        dtOP.Rows(dtOP.Rows.Count - 1)(3) = 1
                        dtOP.Rows(dtOP.Rows.Count - 1)(4) = 1
                        dtOP.Rows(dtOP.Rows.Count - 1)(5) = 0
                        dtOP.Rows(dtOP.Rows.Count - 1)(6) = s1.Length
                        dtOP.Rows(dtOP.Rows.Count - 1)(7) = 0
                        dtOP.Rows(dtOP.Rows.Count - 1)(8) = 0
                        dtOP.Rows(dtOP.Rows.Count - 1)(9) = str1list.Length
                        dtOP.Rows(dtOP.Rows.Count - 1)(10) = 0

                    End If
                Else
                    dtOP.Rows.Add()
                    dtOP.Rows(dtOP.Rows.Count - 1)(0) = txtfilelist(i).Replace(txtOFolderPath, "").Trim("\")
                    ' -1 in every column marks an original file with no file of the same name in
                    ' the modified folder.
                    dtOP.Rows(dtOP.Rows.Count - 1)(1) = -1
                    dtOP.Rows(dtOP.Rows.Count - 1)(2) = -1
                    dtOP.Rows(dtOP.Rows.Count - 1)(3) = -1
                    dtOP.Rows(dtOP.Rows.Count - 1)(4) = -1
                    dtOP.Rows(dtOP.Rows.Count - 1)(5) = -1
                    dtOP.Rows(dtOP.Rows.Count - 1)(6) = -1
                    dtOP.Rows(dtOP.Rows.Count - 1)(7) = -1
                    dtOP.Rows(dtOP.Rows.Count - 1)(8) = -1
                    dtOP.Rows(dtOP.Rows.Count - 1)(9) = -1
                    dtOP.Rows(dtOP.Rows.Count - 1)(10) = -1
                End If
                ' Me.Invoke waits for the UI thread, so each progress update is shown before the
                ' next file is read.
                SetLabelText_ThreadSafe(lblFile, "Processing: " + (i + 1).ToString + "/" + txtfilelist.Length.ToString)
            Next
            ' lblFile_TextChanged reacts to this exact text by binding dtOP to dgv.
            SetLabelText_ThreadSafe(lblFile, "Completed")
        End If

    End Sub
    'This delegate enables calls to this form's Label Control in a thread-safe way.
    Public Delegate Sub SetLabelText_Delegate(ByVal [Label] As Label, ByVal [text] As String)
    'This Sub is thread safe and can be called from any thread.                     
    'If the calling thread is different that the GUI thread it uses the Invoke method to call itself in the GUI thread.
    Private Sub SetLabelText_ThreadSafe(ByVal [Label] As Label, ByVal [text] As String)
        'InvokeRequired compares the thread ID of the calling thread to the thread ID of the creating thread.
        'If these threads are different, it returns true.
        Try
            ' Any exception from here on is swallowed by the empty Catch, so a failed update
            ' leaves the label as it was.
            If [Label].InvokeRequired Then
                ' The delegate points back to this sub, so Invoke re-enters it on the UI thread,
                ' where InvokeRequired is False and the text is set directly.
                Dim d As New SetLabelText_Delegate(AddressOf SetLabelText_ThreadSafe)
                Me.Invoke(d, New Object() {[Label], [text]})
            Else
                ' Setting Text raises TextChanged, which for lblOP and lblFile drives the button
                ' state and the result grid.
                [Label].Text = [text]
            End If
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Entry point for both file modes. The button stays disabled until bgw finishes, or until a
    ''' check below fails; each failing path turns it back on before leaving.
    ''' </summary>
    Private Sub cmdCalculateFiles_Click(sender As Object, e As EventArgs) Handles cmdCalculateFiles.Click
        cmdCalculateFiles.Enabled = False
        If txtOFile.Text.Length = 0 Or txtMFile.Text.Length = 0 Then
            If Opt = 2 Then
                lblFile.Text = "Set both Input Files to Calculate"
            ElseIf Opt = 3 Then
                lblFile.Text = "Set both Input folders to Calculate"
            End If
            cmdCalculateFiles.Enabled = True

        ElseIf txtOFile.Text = txtMFile.Text Then
            lblFile.Text = "Both Original and Modified texts refers the same location"
            cmdCalculateFiles.Enabled = True
        Else
            lblFile.Text = ""
            lblFile.Visible = True
            If Opt = 2 Then

                Dim oreader As IO.StreamReader

                ' Files are read on the UI thread. The original goes to s2 and the modified to s1,
                ' matching the text mode convention.
                oreader = IO.File.OpenText(txtOFile.Text)

                s2 = oreader.ReadToEnd.Trim
                oreader.Close()
                Dim mreader As IO.StreamReader
                mreader = IO.File.OpenText(txtMFile.Text)
                s1 = mreader.ReadToEnd.Trim
                mreader.Close()

                s1 = System.Text.RegularExpressions.Regex.Replace(s1.Trim, "\s+", " ")
                s2 = System.Text.RegularExpressions.Regex.Replace(s2.Trim, "\s+", " ")

                If s1.Length > 0 And s2.Length > 0 Then
                    str1list = s1.Split(" ")
                    str2list = s2.Split(" ")
                    SplitContainer4.Panel2Collapsed = True
                    dgv.Visible = False
                    cmdExport.Visible = False
                ElseIf s1.Length = 0 And s2.Length = 0 Then
                    SetLabelText_ThreadSafe(lblFile, "Both are empty files!")
                    cmdCalculateFiles.Enabled = True
                    Exit Sub
                ElseIf s2.Length = 0 Then
                    SetLabelText_ThreadSafe(lblFile, "Orignal text file as no string!")
                    cmdCalculateFiles.Enabled = True
                    Exit Sub
                ElseIf s1.Length = 0 Then
                    SetLabelText_ThreadSafe(lblFile, "Modified text file has no string!")
                    cmdCalculateFiles.Enabled = True
                    Exit Sub
                End If

            ElseIf Opt = 3 Then
                ' The grid lets go of the table while bgw_DoWork fills it from its own thread.
                dgv.DataSource = Nothing
                dtOP.Rows.Clear()
                dtOP.Columns.Clear()
                SplitContainer4.Panel2Collapsed = True
                dgv.Visible = False
                cmdExport.Visible = False
                ' Adds eleven columns. bgw_DoWork writes them by index 0 to 10 in this order.
                dtOP.Columns.Add("FileName", GetType(String))
                dtOP.Columns.Add("Character Edit Distance", GetType(Integer))
                dtOP.Columns.Add("Word Edit Distance", GetType(Integer))
                dtOP.Columns.Add("Character Edit Rate", GetType(Double))
                dtOP.Columns.Add("Word Edit Rate", GetType(Double))
                dtOP.Columns.Add("Character Insertions", GetType(Integer))
                dtOP.Columns.Add("Character Deletions", GetType(Integer))
                dtOP.Columns.Add("Character Replacements", GetType(Integer))
                dtOP.Columns.Add("Word Insertions", GetType(Integer))
                dtOP.Columns.Add("Word Deletions", GetType(Integer))
                dtOP.Columns.Add("Word Replacements", GetType(Integer))
                ' Copied to fields because bgw_DoWork uses them on its own thread.
                txtOFolderPath = txtOFile.Text
                txtMFolderPath = txtMFile.Text
                ' Lists only .txt files directly in the original folder, so files found only in
                ' the modified folder are never compared.
                txtfilelist = System.IO.Directory.GetFiles(txtOFolderPath, "*.txt", IO.SearchOption.TopDirectoryOnly)
                If txtfilelist.Length = 0 Then
                    MsgBox("No processable ""*.txt"" files in the original text folder", MsgBoxStyle.Critical)
                    cmdCalculateFiles.Enabled = True
                    Exit Sub
                End If
            End If

            ' Both flags must be False before bgw starts, since its waits end as soon as they are
            ' True.
            bgwCERFinished = False
            bgwWERFinished = False
            bgw.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' The file button comes back only once bgw is free to start again.
    ''' </summary>
    Private Sub bgw_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgw.RunWorkerCompleted
        cmdCalculateFiles.Enabled = True
    End Sub

    ''' <summary>
    ''' "Completed" is written only at the end of a folder run, so this binds results once per run.
    ''' It runs on the UI thread because bgw sets the text through Invoke.
    ''' </summary>
    Private Sub lblFile_TextChanged(sender As Object, e As EventArgs) Handles lblFile.TextChanged
        If lblFile.Text = "Completed" Then
            ' An empty table drops its columns and the grid stays hidden.
            If dtOP.Rows.Count = 0 Then
                dtOP.Columns.Clear()
                SplitContainer4.Panel2Collapsed = True
                dgv.Visible = False
                cmdExport.Visible = False
            Else
                dgv.DataSource = dtOP
                SplitContainer4.Panel2Collapsed = False
                dgv.Visible = True
                cmdExport.Visible = True
                ' The status label is hidden so the grid takes its place.
                lblFile.Visible = False
            End If
            cmdCalculateFiles.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Each hover over any listed control moves the shared tooltip title to the next entry of
    ''' ttpTS, wrapping to the first after the last. Titles therefore rotate across hovers rather
    ''' than being tied to a control.
    ''' </summary>
    Private Sub TTPtitleChange(sender As Object, e As EventArgs) Handles dgv.MouseHover, lblOP.MouseHover, rbText.MouseHover, rbBrowseFolder.MouseHover, cmdCalculateFiles.MouseHover, cmdCalculate.MouseHover, cmdBrowseOriginal.MouseHover, cmdBrowseModified.MouseHover, txtOFile.MouseHover, txtMFile.MouseHover, Label2.MouseHover, Label1.MouseHover, str2.MouseHover, str1.MouseHover, rbFiles.MouseHover, rbBrowseFile.MouseHover, lblFile.MouseHover
        ttp.ToolTipTitle = ttpTS(titleIndex)
        titleIndex += 1
        If titleIndex = ttpTS.Length Then
            titleIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Runs on both checking and unchecking, as does rbBrowseFolder_CheckedChanged, so Opt ends up
    ''' as set by whichever of the two runs last.
    ''' </summary>
    Private Sub rbBrowseFile_CheckedChanged(sender As Object, e As EventArgs) Handles rbBrowseFile.CheckedChanged
        Opt = 2
        txtMFile.Text = ""
        txtOFile.Text = ""
        dtOP.Rows.Clear()
        SplitContainer4.Panel2Collapsed = True
        dgv.Visible = False
        cmdExport.Visible = False
    End Sub

    Private Sub rbBrowseFolder_CheckedChanged(sender As Object, e As EventArgs) Handles rbBrowseFolder.CheckedChanged
        Opt = 3
        txtMFile.Text = ""
        txtOFile.Text = ""
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        If txtMFile.Text.Length = 0 And txtOFile.Text.Length = 0 Then
            MsgBox("me")
        End If
    End Sub

    ''' <summary>
    ''' Trims the text when focus leaves the box. cmdCalculate_Click trims again, so typed text is
    ''' compared the same way either way.
    ''' </summary>
    Private Sub str2_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles str2.Validating
        str2.Text = str2.Text.Trim
    End Sub

    Private Sub str1_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles str1.Validating
        str1.Text = str1.Text.Trim
    End Sub
    Private Sub cmdExport_Click(sender As Object, e As EventArgs) Handles cmdExport.Click
        ' Create a SaveFileDialog
        Dim saveFileDialog As New SaveFileDialog()

        ' Set the filter for CSV files
        saveFileDialog.Filter = "CSV files (*.csv)|*.csv|All files (*.*)|*.*"
        saveFileDialog.FilterIndex = 1
        saveFileDialog.RestoreDirectory = True

        ' Show the dialog and get the selected file path
        If saveFileDialog.ShowDialog() = DialogResult.OK Then
            ExportDataGridViewToCSV(dgv, saveFileDialog.FileName)
        End If
    End Sub
    ''' <summary>
    ''' Writes the grid, not dtOP, as comma-separated text: a header line from the column headers,
    ''' then one line per grid row with each cell value's text. Passing False overwrites any
    ''' existing file. Encoding.UTF8 writes a byte order mark, which lets spreadsheet programs read
    ''' non-Latin file names. Any error shows a message box and leaves the file as far as it was
    ''' written.
    ''' </summary>
    Private Sub ExportDataGridViewToCSV(dataGridView As DataGridView, filePath As String)
        Try
            ' Create or open the file for writing
            Using writer As New System.IO.StreamWriter(filePath, False, System.Text.Encoding.UTF8)
                ' Write the column headers
                For i As Integer = 0 To dataGridView.Columns.Count - 1
                    writer.Write(dataGridView.Columns(i).HeaderText)
                    If i < dataGridView.Columns.Count - 1 Then
                        writer.Write(",")
                    End If
                Next
                writer.WriteLine()

                ' Write the rows
                For i As Integer = 0 To dataGridView.Rows.Count - 1
                    For j As Integer = 0 To dataGridView.Columns.Count - 1
                        writer.Write(dataGridView.Rows(i).Cells(j).Value)
                        If j < dataGridView.Columns.Count - 1 Then
                            writer.Write(",")
                        End If
                    Next
                    writer.WriteLine()
                Next
            End Using
            MessageBox.Show("Data exported successfully.", "Export Complete", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("An error occurred while exporting data: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub SplitContainer2_Panel2_Paint(sender As Object, e As PaintEventArgs) Handles SplitContainer2.Panel2.Paint

    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub dgv_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv.CellContentClick

    End Sub

    Private Sub lblOP_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Ties cmdCalculate to the label: the button stays off only while the processing message is
    ''' shown. Any other message, whether from the UI or from bgw through Invoke, turns it back on.
    ''' </summary>
    Private Sub lblOP_TextChanged(sender As Object, e As EventArgs) Handles lblOP.TextChanged
        If lblOP.Text = "Processing...!!" Then
            cmdCalculate.Enabled = False
        Else
            cmdCalculate.Enabled = True
        End If
    End Sub
End Class
