Public Class TextModeTests
    <Fact>
    Sub CalculateShowsCharacterAndWordResults()
        Using f As New frmValdavio
            f.Show()
            f.str2.Text = "the kitten sat"
            f.str1.Text = "the sitting cat sat"
            f.cmdCalculate.PerformClick()
            WaitFor(Function() f.lblOP.Text.StartsWith("Character"))
            Assert.Equal("Character Edit Distance: 7" & vbCrLf &
                         "Insertions: 5     Deletions: 0     Replacements: 2" & vbCrLf &
                         "Character Edit Rate: 0.368" & vbCrLf & vbCrLf &
                         "Word Edit Distance: 2" & vbCrLf &
                         "Insertions: 1     Deletions: 0     Replacements: 1" & vbCrLf &
                         "Word Edit Rate: 0.5", f.lblOP.Text)
            Assert.True(f.cmdCalculate.Enabled)
        End Using
    End Sub

    <Fact>
    Sub EmptyTextsAreReportedInsteadOfComputed()
        Using f As New frmValdavio
            f.Show()
            f.cmdCalculate.PerformClick()
            Assert.Equal("No Text to compare", f.lblOP.Text)
            f.str1.Text = "abc"
            f.cmdCalculate.PerformClick()
            Assert.Equal("Orignal text is an empty string", f.lblOP.Text)
            f.str1.Text = ""
            f.str2.Text = "abc"
            f.cmdCalculate.PerformClick()
            Assert.Equal("Modified text is an empty string", f.lblOP.Text)
        End Using
    End Sub
End Class
