Public Class RuleTests
    <Fact>
    Sub CharacterCountsSumToDistanceAndTheSecondTextIsTheSource()
        CER("kitten", "sitting", 0)
        Assert.Equal({3, 0, 1, 2}, {distanceChar, insertionsChar, deletionsChar, replacementsChar})
        Assert.Equal(0.429, EditRateChar)
        CER("abcd", "abc", 0)
        Assert.Equal({1, 1, 0, 0}, {distanceChar, insertionsChar, deletionsChar, replacementsChar})
    End Sub

    <Fact>
    Sub WordCountsSumToDistanceAndTheSecondListIsTheSource()
        WER({"the", "cat"}, {"the", "dog", "sat", "down"})
        Assert.Equal({3, 0, 2, 1}, {distanceWord, insertionsWord, deletionsWord, replacementsWord})
        Assert.Equal(0.75, EditRateWord)
        WER({"a", "b", "c"}, {"b"})
        Assert.Equal({2, 2, 0, 0}, {distanceWord, insertionsWord, deletionsWord, replacementsWord})
    End Sub

    <Fact>
    Sub FormDistancesCountCharactersAndWords()
        Using f As New frmValdavio
            Assert.Equal(3, f.EditDistanceCER("kitten", "sitting"))
            Assert.Equal(1, f.EditDistanceWER({"the", "cat", "sat"}, {"the", "dog", "sat"}))
        End Using
    End Sub
End Class
