''' <summary>
''' Tests of the two list editors: the guild quest list (editlist) and the restriction list
''' (inlist). Each editor has a reset button, a save button and a load button, and its slot is
''' chosen by a combo box. The shared helper drives reset, save and load in that order and checks
''' the text after each step. The last test saves several slot numbers and loads them back to show
''' which numbers keep their own file and which share one. OpenForm gives every test a new working
''' folder, so saved slots never carry over from one test to another.
''' </summary>
Public Class ListTests

    ''' <summary>デフォルト, then 保存 and 読込 on slot 2, then 読込 on slot 3, which was never saved.</summary>
    Private Shared Sub DefaultSaveAndLoad(list As TextBox, slot As ComboBox, reset As Button, save As Button, load As Button, designed As String)
        list.Text = "変更"
        ClickOn(reset)
        Assert.Equal(designed, list.Text)
        slot.Text = "2"
        list.Text = "保存/甲" & vbCrLf & "保存/乙"
        ClickOn(save)
        list.Text = "変更"
        ClickOn(load)
        Assert.Equal("保存/甲" & vbCrLf & "保存/乙", list.Text)
        ' Slot 3 has not been saved in this new folder, so loading it leaves the typed text
        ' unchanged.
        slot.Text = "3"
        list.Text = "別"
        ClickOn(load)
        Assert.Equal("別", list.Text)
    End Sub

    <Fact>
    Sub GuildListResetsSavesAndLoads()
        Using form As Form1 = OpenForm(), designed As New Form1()
            DefaultSaveAndLoad(form.editlist, form.slotb, form.dfltb, form.bakeedit, form.eatedit, designed.editlist.Text)
        End Using
    End Sub

    <Fact>
    Sub RestrictionListResetsSavesAndLoads()
        Using form As Form1 = OpenForm(), designed As New Form1()
            DefaultSaveAndLoad(form.inlist, form.datab, form.outmhb, form.bakelist, form.eatlist, designed.inlist.Text)
        End Using
    End Sub

    <Fact>
    Sub EverySlotHasItsOwnFileAndOtherNumbersFallBack()
        Using form As Form1 = OpenForm()
            For Each k As String In {"1", "2", "3", "4", "7"}
                form.slotb.Text = k
                form.editlist.Text = "ギルド" & k
                ClickOn(form.bakeedit)
            Next
            For Each k As String In {"1", "2", "3", "4", "0"}
                form.slotb.Text = k
                ClickOn(form.eatedit)
                ' k is a String compared with numbers, so Visual Basic converts it to a number.
                ' Slots 1 to 3 load their own text. Slot 0 and slot 7 both load what was saved
                ' last under 7, so "0" gives "ギルド7" and out-of-range numbers share one file.
                Assert.Equal("ギルド" & If(k = 0 Or k > 3, "7", k), form.editlist.Text)
            Next

            For k As Integer = 0 To 10
                form.datab.Text = k
                form.inlist.Text = "縛り" & k
                ClickOn(form.bakelist)
            Next
            For k As Integer = 0 To 10
                form.datab.Text = k
                form.inlist.Text = "そのまま"
                ClickOn(form.eatlist)
                ' Restriction slots 1 to 9 each return their own saved text. Slots 0 and 10 were
                ' also saved, but loading them leaves "そのまま" in place.
                Assert.Equal(If(k = 0 Or k = 10, "そのまま", "縛り" & k), form.inlist.Text)
            Next
        End Using
    End Sub
End Class
