''' <summary>
''' Tests of weapon and restriction rolls for the four name boxes. Weapons and Restrictions take the
''' value after each label on every result line, and give "" where a line has no match. Draws are
''' random, so the tests roll many times and compare each draw with the one before. They check
''' distinct or shared weapons under kaburi1 or all1, that one player's weapon never repeats, and
''' that restrictions come from the list with blank lines left out.
''' </summary>
Public Class RollTests

    Private Shared Function Weapons(lines As String()) As String()
        Return lines.Select(Function(line) Regex.Match(line, "武器：(\S+)").Groups(1).Value).ToArray()
    End Function

    Private Shared Function Restrictions(lines As String()) As String()
        Return lines.Select(Function(line) Regex.Match(line, "縛り：(\S*)").Groups(1).Value).ToArray()
    End Function

    <Fact>
    Sub RollGivesEachFilledNameAWeapon()
        Using form As Form1 = OpenForm()
            CheckOnly(form, form.buki)
            Dim lines As String() = Roll(form)
            ' The shipped storage fills all four names, ハンター1 to ハンター4, so a weapon-only roll
            ' gives four lines.
            Assert.Equal(4, lines.Length)
            For i As Integer = 0 To 3
                Assert.Matches("^ハンター" & (i + 1) & "\s+武器：\S+\s*$", lines(i))
            Next
        End Using
    End Sub

    <Fact>
    Sub WeaponsAreDistinctSharedOrNewForThePlayerAsSet()
        Using form As Form1 = OpenForm()
            CheckOnly(form, form.buki, form.kaburi1)
            Dim before As String() = Weapons(Roll(form))
            For n As Integer = 1 To 60
                Dim drawn As String() = Weapons(Roll(form))
                ' Under kaburi1 the four hunters get four different weapons, and each one differs
                ' from that hunter's weapon in the previous roll.
                Assert.Equal(4, drawn.Distinct().Count())
                For i As Integer = 0 To 3
                    Assert.NotEqual(before(i), drawn(i))
                Next
                before = drawn
            Next

            ' Under all1 the filled names share one weapon. With mnnf0 emptied, only three lines
            ' remain.
            CheckOnly(form, form.buki, form.all1)
            form.mnnf0.Text = ""
            For n As Integer = 1 To 20
                Dim drawn As String() = Weapons(Roll(form))
                Assert.Equal(3, drawn.Length)
                Assert.Single(drawn.Distinct())
                ' drawn(0) is now the second hunter's weapon, and before(1) held that hunter's
                ' weapon from the last roll. Setting before to {"", drawn(0)} keeps index 1
                ' pointing at the shared weapon for the next check.
                Assert.NotEqual(before(1), drawn(0))
                before = {"", drawn(0)}
            Next
        End Using
    End Sub

    <Fact>
    Sub OnePlayersWeaponNeverRepeatsFromOneRollToTheNext()
        Using form As Form1 = OpenForm()
            CheckOnly(form, form.buki)
            form.mnnf1.Text = ""
            form.mnnf2.Text = ""
            form.mnnf3.Text = ""
            Dim before As String = Weapons(Roll(form))(0)
            ' Only mnnf0 is filled, and 200 rolls in a row must each change that player's weapon.
            For n As Integer = 1 To 200
                Dim drawn As String = Weapons(Roll(form))(0)
                Assert.NotEqual(before, drawn)
                before = drawn
            Next
        End Using
    End Sub

    <Fact>
    Sub RollGivesEachFilledNameARestrictionFromTheList()
        Using form As Form1 = OpenForm()
            CheckOnly(form, form.sbr)
            ' The empty line and the line of a full-width and a half-width space are ignored, so
            ' every one of the four restrictions is 縛りA or 縛りB.
            form.inlist.Text = "縛りA" & vbCrLf & vbCrLf & "　 " & vbCrLf & "縛りB"
            For n As Integer = 1 To 20
                Dim lines As String() = Roll(form)
                Assert.Equal(4, lines.Length)
                Assert.All(Restrictions(lines), Sub(given) Assert.Contains(given, {"縛りA", "縛りB"}))
            Next
        End Using
    End Sub

    <Fact>
    Sub RestrictionsAreDistinctOrSharedAsSet()
        Using form As Form1 = OpenForm()
            form.inlist.Text = String.Join(vbCrLf, {"縛りA", "縛りB", "", "縛りC", "縛りD", "縛りE"})
            CheckOnly(form, form.sbr, form.dbldm)
            For n As Integer = 1 To 30
                ' Under dbldm the four names get four different restrictions from the five
                ' non-blank entries; the empty third entry is skipped.
                Assert.Equal(4, Restrictions(Roll(form)).Distinct().Count())
            Next
            CheckOnly(form, form.sbr, form.alldm)
            For n As Integer = 1 To 30
                ' Under alldm every name gets the same restriction.
                Assert.Single(Restrictions(Roll(form)).Distinct())
            Next
        End Using
    End Sub
End Class
