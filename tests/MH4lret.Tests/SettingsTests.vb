''' <summary>
''' Tests of how clicks on the option boxes enable, disable and clear each other. Enabled collects
''' the Enabled states in the order given. AssertExclusive checks that two boxes clear each other
''' when clicked. Clicks go through the harness, so each box toggles before its Click handler runs.
''' </summary>
Public Class SettingsTests

    Private Shared Function Enabled(ParamArray boxes As CheckBox()) As Boolean()
        Return boxes.Select(Function(box) box.Enabled).ToArray()
    End Function

    ''' <summary>Checks the second box, then the first, then the second again: each click clears the other.</summary>
    Private Shared Sub AssertExclusive(first As CheckBox, second As CheckBox)
        ClickOn(second)
        ClickOn(first)
        Assert.Equal({True, False}, {first.Checked, second.Checked})
        ClickOn(second)
        Assert.Equal({False, True}, {first.Checked, second.Checked})
    End Sub

    <Fact>
    Sub ClicksKeepChildBoxesEnabledOnlyUnderTheirParentAndPairsExclusive()
        Using form As Form1 = OpenForm()
            ' buki starts checked on a new form, so this first click unchecks it and disables
            ' kaburi1 and all1.
            ClickOn(form.buki)
            Assert.Equal({False, False}, Enabled(form.kaburi1, form.all1))
            ClickOn(form.buki)
            Assert.Equal({True, True}, Enabled(form.kaburi1, form.all1))
            AssertExclusive(form.kaburi1, form.all1)

            ' sbr starts unchecked, so this click checks it and enables dbldm and alldm.
            ClickOn(form.sbr)
            Assert.Equal({True, True}, Enabled(form.dbldm, form.alldm))
            AssertExclusive(form.dbldm, form.alldm)
            ClickOn(form.sbr)
            Assert.Equal({False, False}, Enabled(form.dbldm, form.alldm))
        End Using
    End Sub

    <Fact>
    Sub QuestBoxesFollowTheirRanges()
        Using form As Form1 = OpenForm()
            Dim ranges As CheckBox() = {form.hani1c, form.hani2c, form.hani3c, form.hanikc, form.hanigc, form.hanidc, form.hanihc}
            ClickOn(form.ninm)
            ' Unchecking ninm clears and disables all seven range boxes, and checking it again
            ' checks and enables them all.
            Assert.All(ranges, Sub(box) Assert.Equal({False, False}, {box.Checked, box.Enabled}))
            ClickOn(form.ninm)
            Assert.All(ranges, Sub(box) Assert.Equal({True, True}, {box.Checked, box.Enabled}))

            For Each range As CheckBox In {form.hani1c, form.hani2c, form.hani3c, form.hanigc}
                ClickOn(range)
                ' hanikc, hanidc and hanihc stay enabled only while at least one of hani1c, hani2c
                ' or hani3c is checked. Toggling hanigc does not change them.
                Dim anyOn As Boolean = form.hani1c.Checked Or form.hani2c.Checked Or form.hani3c.Checked
                Assert.Equal({anyOn, anyOn, anyOn}, Enabled(form.hanikc, form.hanidc, form.hanihc))
            Next
            ' Checking hani2c alone again is enough to enable all three.
            ClickOn(form.hani2c)
            Assert.Equal({True, True, True}, Enabled(form.hanikc, form.hanidc, form.hanihc))
        End Using
    End Sub
End Class
