' Every test moves the working folder, so none runs beside another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts Form1 as the program does, from a working folder that holds a fresh copy of the
''' shipped storage/, and clicks its controls through their Click events.
''' </summary>
Module Harness
    Public ReadOnly ShiftJis As Encoding = Encoding.GetEncoding("Shift-JIS")

    ''' <summary>Opens the form in a new working folder, with storage.ini replaced when ini is given.</summary>
    Function OpenForm(Optional ini As String = Nothing) As Form1
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(folder, "storage"))
        For Each shipped As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "storage"))
            File.Copy(shipped, Path.Combine(folder, "storage", Path.GetFileName(shipped)))
        Next
        If ini IsNot Nothing Then
            File.WriteAllBytes(Path.Combine(folder, "storage", "storage.ini"), ShiftJis.GetBytes(ini))
        End If
        Environment.CurrentDirectory = folder
        Return Restart()
    End Function

    ''' <summary>Opens the form again in the current working folder.</summary>
    Function Restart() As Form1
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    ''' <summary>Leaves checked only the given boxes of the roulette tab.</summary>
    Sub CheckOnly(form As Form1, ParamArray boxes As CheckBox())
        For Each box As CheckBox In form.lretmain.Controls.OfType(Of CheckBox)()
            box.Checked = boxes.Contains(box)
        Next
    End Sub

    ''' <summary>Clicks ルーレットスタート and returns the result box's lines.</summary>
    Function Roll(form As Form1) As String()
        ClickOn(form.lretbt)
        Return form.copypebox.Text.Split({vbCrLf}, StringSplitOptions.None)
    End Function

    ''' <summary>A user's click: a check box toggles, then Click is raised.</summary>
    Sub ClickOn(control As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub
End Module
