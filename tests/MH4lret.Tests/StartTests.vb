''' <summary>
''' Checks that a form starting on a storage.ini of eight fields joined by "&lt;/&gt;" restores, in
''' that order, four names, the clip and send flags, the guild list and the restriction list.
''' </summary>
Public Class StartTests

    <Fact>
    Sub StartRestoresNamesFlagsAndListsFromStorage()
        Dim ini As String = String.Join("</>", {"太郎", "", "花子", "Ｄ", "True", "False", "依頼A/モンスターA" & vbCrLf & "依頼B/モンスターB", "縛りA" & vbCrLf & "縛りB"})
        Using form As Form1 = OpenForm(ini)
            Assert.Equal({"太郎", "", "花子", "Ｄ"}, {form.mnnf0.Text, form.mnnf1.Text, form.mnnf2.Text, form.mnnf3.Text})
            Assert.True(form.clip.Checked)
            Assert.False(form.send.Checked)
            Assert.Equal("依頼A/モンスターA" & vbCrLf & "依頼B/モンスターB", form.editlist.Text)
            Assert.Equal("縛りA" & vbCrLf & "縛りB", form.inlist.Text)
        End Using
    End Sub
End Class
