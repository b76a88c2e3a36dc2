''' <summary>
''' Tests of quest rolling. CheckOnly sets the quest box (ninm) and the range boxes, and each roll
''' writes a quest title line followed by target lines. RollQuests cuts every roll down to its quest
''' lines and removes the labels, so index 0 is the title and the rest are targets. Monsters counts
''' the targets from index 1. The tests check which ranges give which monster counts, that hard,
''' event and capture quests appear only when their boxes are checked, how guild lists are parsed,
''' and that recent quests are avoided. Draws are random, so each test rolls many times and asserts
''' with All or Contains.
''' </summary>
Public Class QuestTests

    ''' <summary>Rolls n times and returns each quest's title and target lines, without their labels.</summary>
    Private Shared Function RollQuests(form As Form1, n As Integer) As List(Of String())
        Dim quests As New List(Of String())
        For k As Integer = 1 To n
            Dim lines As String() = Roll(form)
            ' Lines before the first "クエスト：" line are skipped. If no line matches, FindIndex gives
            ' -1, and Skip(-1) keeps every line.
            Dim first As Integer = Array.FindIndex(lines, Function(line) line.StartsWith("クエスト："))
            ' Everything up to the first full-width colon is dropped, so "ターゲット：甲" becomes "甲". A
            ' line with no colon gives IndexOf -1 and is kept whole.
            quests.Add(lines.Skip(first).Select(Function(line) line.Substring(line.IndexOf("：") + 1)).ToArray())
        Next
        Return quests
    End Function

    Private Shared Function Monsters(quest As String()) As Integer
        ' A target containing "×n" counts as three monsters and one containing "×2" counts as two.
        ' Any other target line counts its pieces split on "、", so "甲、乙、丙" gives 3.
        Return If(quest(1).Contains("×n"), 3, If(quest(1).Contains("×2"), 2, quest(1).Split("、"c).Length))
    End Function

    <Fact>
    Sub RollGivesAQuestAndItsTarget()
        Using form As Form1 = OpenForm()
            CheckOnly(form, form.ninm, form.hani1c, form.hani2c, form.hani3c, form.hanikc, form.hanidc, form.hanihc, form.hanigc)
            Dim lines As String() = Roll(form)
            Assert.Equal(2, lines.Length)
            ' The title line ends in a full-width space after the quest name.
            Assert.Matches("^クエスト：\S.*　$", lines(0))
            Assert.Matches("^ターゲット：\S+$", lines(1))
        End Using
    End Sub

    <Fact>
    Sub HuntsOfThreeAndTwoMonstersComeFromTheirOwnRanges()
        Using form As Form1 = OpenForm()
            CheckOnly(form, form.ninm, form.hani3c)
            Assert.All(RollQuests(form, 20), Sub(quest) Assert.True(Monsters(quest) >= 3, quest(1)))
            CheckOnly(form, form.ninm, form.hani3c, form.hanikc, form.hanidc)
            Dim quests As List(Of String()) = RollQuests(form, 20)
            Assert.All(quests, Sub(quest) Assert.True(Monsters(quest) >= 3, quest(1)))
            ' With hanikc and hanidc checked, 20 rolls include at least one "高難度：" title and one
            ' event title, and every quest still has three or more monsters.
            Assert.Contains(quests, Function(quest) quest(0).Contains("高難度："))
            Assert.Contains(quests, Function(quest) quest(0).StartsWith("イベント"))

            CheckOnly(form, form.ninm, form.hani2c, form.hanikc)
            ' With hanikc beside the two-monster range, all 30 titles still start with ★, unlike
            ' the hanidc run below, which brings in イベント titles.
            Assert.All(RollQuests(form, 30), Sub(quest)
                                                 Assert.Equal(2, Monsters(quest))
                                                 Assert.StartsWith("★", quest(0))
                                             End Sub)
            CheckOnly(form, form.ninm, form.hani2c, form.hanidc)
            ' The test takes 60 rolls so that at least one event title is very likely to appear in
            ' the two-monster pool.
            quests = RollQuests(form, 60)
            Assert.All(quests, Sub(quest) Assert.Equal(2, Monsters(quest)))
            Assert.Contains(quests, Function(quest) quest(0).StartsWith("イベント"))
        End Using
    End Sub

    <Fact>
    Sub SingleHuntsAddHardEventAndCaptureListsOnlyWhenChecked()
        Using form As Form1 = OpenForm()
            CheckOnly(form, form.ninm, form.hani1c)
            ' With no extra box checked, none of 100 single hunts is hard or a capture, and every
            ' title starts with ★.
            Assert.All(RollQuests(form, 100), Sub(quest)
                                                  Assert.Equal(1, Monsters(quest))
                                                  Assert.DoesNotContain("高難度", quest(0))
                                                  Assert.DoesNotContain("(捕獲)", quest(1))
                                                  Assert.StartsWith("★", quest(0))
                                              End Sub)
            CheckOnly(form, form.ninm, form.hani1c, form.hanikc, form.hanidc, form.hanihc)
            ' The test takes 300 rolls so that all four cases below are likely to turn up: hard
            ' without capture, hard with capture, ★ with capture, and event.
            Dim quests As List(Of String()) = RollQuests(form, 300)
            Assert.Contains(quests, Function(quest) quest(0).Contains("高難度：") AndAlso Not quest(1).Contains("(捕獲)"))
            Assert.Contains(quests, Function(quest) quest(0).Contains("高難度：") AndAlso quest(1).Contains("(捕獲)"))
            Assert.Contains(quests, Function(quest) quest(0).StartsWith("★") AndAlso quest(1).Contains("(捕獲)"))
            Assert.Contains(quests, Function(quest) quest(0).StartsWith("イベント"))
        End Using
    End Sub

    <Fact>
    Sub GuildQuestsSkipBlankLinesAndSplitEveryTarget()
        Using form As Form1 = OpenForm()
            CheckOnly(form, form.ninm, form.hanigc)
            form.editlist.Text = "依頼A/甲" & vbCrLf & vbCrLf & " 　" & vbCrLf & "依頼B/乙/丙"
            Dim quests As List(Of String()) = RollQuests(form, 20)
            Assert.All(quests, Sub(quest) Assert.Contains(String.Join("|", quest), {"ギルド　依頼A　|甲", "ギルド　依頼B　|乙　|丙"}))
            ' Both non-blank guild lines are drawn at least once in 20 rolls.
            Assert.Equal(2, quests.Select(Function(quest) quest(0)).Distinct().Count())

            ' A blank guild list gives no quest, and the roll still ends.
            form.editlist.Text = " " & vbCrLf & "　"
            ' The roll runs on another task with a ten-second wait, so a roll that loops without
            ' finding a quest fails the test instead of hanging it.
            Dim rolling As Task(Of String()) = Task.Run(Function() Roll(form))
            Assert.True(rolling.Wait(10000))
            ' An empty result box splits into one empty string.
            Assert.Equal({""}, rolling.Result)
        End Using
    End Sub

    <Fact>
    Sub TheLastTenQuestsAreAvoidedAndASmallPoolNeverRepeatsAtOnce()
        Using form As Form1 = OpenForm()
            CheckOnly(form, form.ninm, form.hanigc)
            ' The list holds twelve guild quests with one target each.
            form.editlist.Text = String.Join(vbCrLf, Enumerable.Range(1, 12).Select(Function(k) "依頼" & k & "/獲物" & k))
            Dim titles As String() = RollQuests(form, 40).Select(Function(quest) quest(0)).ToArray()
            ' Every window of 11 consecutive titles holds 11 distinct titles, so no quest comes
            ' back within ten rolls. With 12 quests, only 2 can be drawn at each roll.
            For start As Integer = 0 To titles.Length - 11
                Assert.Equal(11, titles.Skip(start).Take(11).Distinct().Count())
            Next

            form.editlist.Text = "依頼A/甲" & vbCrLf & "依頼B/乙"
            titles = RollQuests(form, 30).Select(Function(quest) quest(0)).ToArray()
            ' With two quests the ten-roll rule cannot hold, yet no title follows itself, so the
            ' two alternate.
            For k As Integer = 1 To titles.Length - 1
                Assert.NotEqual(titles(k - 1), titles(k))
            Next
        End Using
    End Sub
End Class
