''' <summary>
''' Tests of the result box: alignment of the hunter lines, what a roll stores for the next start,
''' copying to the clipboard, and switching to the post tab. Each test rolls through the harness.
''' The first test then opens a second form with Restart in the same folder and reads back what the
''' roll saved.
''' </summary>
Public Class ResultTests

    <Fact>
    Sub ResultLinesAlignAndTheRollIsRestoredAtTheNextStart()
        Using form As Form1 = OpenForm()
            CheckOnly(form, form.buki, form.clip)
            form.mnnf0.Text = "A"
            form.mnnf1.Text = "ハンター"
            form.mnnf2.Text = ""
            form.mnnf3.Text = "ＢＢＢＢＢ"
            form.editlist.Text = "依頼X/獲物X" & vbCrLf & "依頼Y/獲物Y"
            form.inlist.Text = "縛りX" & vbCrLf & "縛りY"
            Dim lines As String() = Roll(form)
            ' The empty mnnf2 gets no line. Each of the other lines begins with its name, followed
            ' by half-width or full-width spaces.
            Assert.Equal({"A", "ハンター", "ＢＢＢＢＢ"}, lines.Select(Function(line) line.Substring(0, line.IndexOfAny({" "c, "　"c}))))
            ' Names are padded to the widest name's Shift-JIS byte count plus six. "ＢＢＢＢＢ" is 10
            ' bytes, so "武器：" starts at byte 16 on every line, whether the name is "A" or "ハンター".
            Assert.All(lines, Sub(line) Assert.Equal(ShiftJis.GetByteCount("ＢＢＢＢＢ") + 6, ShiftJis.GetByteCount(line.Substring(0, line.IndexOf("武器：")))))

            ' Restart keeps the working folder, so the restarted form shows what the roll wrote to
            ' storage there.
            Using restarted As Form1 = Restart()
                Assert.Equal({"A", "ハンター", "", "ＢＢＢＢＢ"}, {restarted.mnnf0.Text, restarted.mnnf1.Text, restarted.mnnf2.Text, restarted.mnnf3.Text})
                Assert.Equal({True, False}, {restarted.clip.Checked, restarted.send.Checked})
                Assert.Equal(form.editlist.Text, restarted.editlist.Text)
                Assert.Equal(form.inlist.Text, restarted.inlist.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Sub ClipCopiesTheResult()
        Using form As Form1 = OpenForm()
            CheckOnly(form, form.buki, form.ninm, form.hani1c, form.clip)
            Clipboard.SetText("-")
            Roll(form)
            Dim copied As String = form.copypebox.Text
            Assert.Equal(copied, Clipboard.GetText())

            ' With no name and no quest the result is empty, and nothing is copied.
            CheckOnly(form, form.buki, form.clip)
            For Each name As TextBox In {form.mnnf0, form.mnnf1, form.mnnf2, form.mnnf3}
                name.Text = ""
            Next
            ' With every name cleared and no quest, the result is empty, and the clipboard still
            ' holds the earlier result.
            Assert.Equal({""}, Roll(form))
            Assert.Equal(copied, Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Sub SendOpensThePostTab()
        Using form As Form1 = OpenForm()
            CheckOnly(form, form.buki, form.send)
            Roll(form)
            Assert.Same(form.twitab, form.lrettab.SelectedTab)
        End Using
    End Sub
End Class
