Public Class CalEditDistanceTests
    <Fact>
    Sub CalculateReportsCharactersThenWords()
        Using f As New frmCalEditDistance
            f.Show()
            f.str2.Text = "kitten"
            f.str1.Text = "sitting"
            f.cmdCalculate.PerformClick()
            Assert.StartsWith("Minimum Edit Distance Character: 3" & vbCrLf & "Insert: 1" & vbCrLf & "Remove: 0" & vbCrLf &
                              "Replace: 2" & vbCrLf & "ErrorRate: 42.857", f.Label1.Text)
            f.str2.Text = "the cat sat"
            f.str1.Text = "the dog sat down"
            f.cmdCalculate.PerformClick()
            Assert.EndsWith(vbCrLf & vbCrLf & "Minimum Edit Distance Words: 2" & vbCrLf & "Insert: 1" & vbCrLf &
                            "Remove: 0" & vbCrLf & "Replace: 1" & vbCrLf & "ErrorRate: 50", f.Label1.Text)
        End Using
    End Sub

    <Fact>
    Sub FromFileWritesEachLinesCounts()
        Dim before As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Try
            IO.File.WriteAllText("D:\Maithili\pText.txt", "kitten" & vbTab & "sitting" & vbCrLf & vbCrLf & "flaw" & vbTab & "lawn" & vbCrLf)
            Using f As New frmCalEditDistance
                f.Show()
                f.cmdFromFile.PerformClick()
                f.cmdFromFile.PerformClick() ' still working: ignored
                WaitFor(Function() Not f.bgwFromFile.IsBusy)
            End Using
            Assert.Equal("kitten" & vbTab & "sitting" & vbTab & "3" & vbTab & "1" & vbTab & "0" & vbTab & "2" & vbCrLf &
                         "flaw" & vbTab & "lawn" & vbTab & "2" & vbTab & "1" & vbTab & "1" & vbTab & "0",
                         IO.File.ReadAllText("D:\Maithili\pTextEditDistance.txt"))
        Finally
            Environment.CurrentDirectory = before
        End Try
    End Sub
End Class
