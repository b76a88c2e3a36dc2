' Runs a random roller for up to four named players: each roll can give every player a weapon and
' a restriction line, and can add one quest drawn from built-in lists plus a user-edited guild
' list. On load, eatscan restores the names, both text lists and two output options from
' storage\\storage.ini. Each roll runs lret, and then bakescan writes the same fields back. The
' checkbox handlers enable, disable and mutually clear options, and lret reads those states
' directly. The four history fields keep per-player and quest picks across rolls within one
' session so that repeats are avoided.
Imports System.IO
Imports System.Text

Public Class Form1

    '縛り、武器外にセットされているクエストを保存しておく。
    Dim nextwepn() As String = {"z", "z", "z", "z"}
    ''' <summary>
    ''' Per-player restriction text from the previous roll, including its leading full-width space.
    ''' It is compared against the next draw for the same player.
    ''' </summary>
    Dim nextdm() As String = {"z", "z", "z", "z"}
    ''' <summary>
    ''' Ring buffer of the last ten quest strings drawn. Each roll overwrites slot anyqest Mod 10.
    ''' </summary>
    Dim nextqest() As String = {"z", "z", "z", "z", "z", "z", "z", "z", "z", "z"}
    ''' <summary>
    ''' Count of quests drawn so far this session. Its remainder by 10 picks the next history slot,
    ''' and the slot before that one holds the previous quest.
    ''' </summary>
    Dim anyqest As Integer = 0


    '起動時にファイルを読み込む
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' eatscan throws if the settings file is missing or holds fewer than eight "</>"-separated
        ' fields.
        Call eatscan()
    End Sub

    '結果表示
    Private Sub lretbt_Click(sender As Object, e As EventArgs) Handles lretbt.Click
        ' The roll runs first and the settings are saved after it. The names, lists and output
        ' options in use at each roll are therefore what the next launch restores.
        Call lret()
        Call bakescan()
    End Sub

    'チェックボックスの設定をキープ
    Private Sub buki_Click(sender As Object, e As EventArgs) Handles buki.Click
        ' Shared with kaburi1's click, so the enabling of the two weapon sub-options and their
        ' mutual exclusion are re-checked whichever box changes.
        Call checkfunc1()
    End Sub

    Private Sub ninm_Click(sender As Object, e As EventArgs) Handles ninm.Click
        Call checkfunc3()
    End Sub

    Private Sub sbr_Click(sender As Object, e As EventArgs) Handles sbr.Click
        Call dmfunc()
    End Sub

    Private Sub kaburi1_Click(sender As Object, e As EventArgs) Handles kaburi1.Click
        Call checkfunc1()
    End Sub

    Private Sub all1_Click(sender As Object, e As EventArgs) Handles all1.Click
        Call checkfunc2()
    End Sub

    Private Sub dbldm_Click(sender As Object, e As EventArgs) Handles dbldm.Click
        Call dmdbl()
    End Sub

    Private Sub alldm_Click(sender As Object, e As EventArgs) Handles alldm.Click
        Call dmall()
    End Sub

    Private Sub hani1c_Click(sender As Object, e As EventArgs) Handles hani1c.Click
        ' All three size boxes and the guild box re-run the same test. hanigc is not part of that
        ' test, so the guild box alone never enables the event, capture and high-difficulty boxes.
        Call checkfunc4()
    End Sub

    Private Sub hani2c_Click(sender As Object, e As EventArgs) Handles hani2c.Click
        Call checkfunc4()
    End Sub
    Private Sub hani3c_Click(sender As Object, e As EventArgs) Handles hani3c.Click
        Call checkfunc4()
    End Sub
    Private Sub hanigc_Click(sender As Object, e As EventArgs) Handles hanigc.Click
        Call checkfunc4()
    End Sub
    'チェックボックスの設定をファイルに書き出し
    Private Sub bakescan()
        ' Append is False, so the whole file is replaced with Shift-JIS text. The string is built
        ' fully before the single Write.
        Dim streamWriter As System.IO.StreamWriter = New System.IO.StreamWriter("storage\\storage.ini", False, System.Text.Encoding.GetEncoding("Shift-JIS"))
        Dim scan As String = ""

        ' The field order here is the order eatscan reads by index: four names, clip, send, guild
        ' list, restriction list. A name or list that itself contains "</>" splits into an extra
        ' field on reload and shifts every later field.
        scan = scan & mnnf0.Text & "</>"
        scan = scan & mnnf1.Text & "</>"
        scan = scan & mnnf2.Text & "</>"
        scan = scan & mnnf3.Text & "</>"
        ' A Boolean concatenates as "True" or "False", which is exactly the text eatscan compares
        ' against.
        scan = scan & clip.Checked & "</>"
        scan = scan & send.Checked & "</>"
        scan = scan & editlist.Text & "</>"
        scan = scan & inlist.Text

        streamWriter.Write(scan)
        streamWriter.Close()
    End Sub

    'ファイルを読み込み、設定をキープしておく
    Private Sub eatscan()
        Dim reader2 As StreamReader = _
            New StreamReader("storage\\storage.ini", _
                             System.Text.Encoding.GetEncoding("Shift-JIS"))
        Dim eat As String
        eat = reader2.ReadToEnd()
        Dim dlms() As String = {}

        ' Splitting on the delimiter gives one element per saved field. Indices 0 to 7 are read,
        ' so a file with fewer fields throws, and any extra fields are ignored.
        dlms = Split(eat, "</>")
        mnnf0.Text = dlms(0)
        mnnf1.Text = dlms(1)
        mnnf2.Text = dlms(2)
        mnnf3.Text = dlms(3)
        editlist.Text = dlms(6)
        inlist.Text = dlms(7)
        ' Any text other than exactly "True" leaves the option unchecked.
        clip.Checked = (dlms(4) = "True")
        send.Checked = (dlms(5) = "True")
        reader2.Close()
    End Sub
    'ルーレットキャンセル時の動き：チェック項目の状態を確認
    Private Sub checkfunc1()
        ' The two weapon sub-options only apply when weapons are rolled, so they are greyed out
        ' otherwise. Their checked state is kept while they are disabled.
        If buki.Checked = False Then
            kaburi1.Enabled = False
            all1.Enabled = False
        Else
            kaburi1.Enabled = True
            all1.Enabled = True
        End If
        ' No-duplicate weapons and same-weapon-for-everyone contradict each other, so ticking
        ' kaburi1 clears all1. checkfunc2 does the reverse.
        If kaburi1.Checked = True Then
            all1.Checked = False
        End If
    End Sub
    'ルーレットキャンセル時の動き：重複時チェック
    Private Sub checkfunc2()
        If all1.Checked = True Then
            kaburi1.Checked = False
        End If
    End Sub
    'クエスト全選択時のクエストサイズ全選択
    Private Sub checkfunc3()
        ' Turning quest rolling on or off enables or disables all seven quest-range boxes
        ' together.
        If ninm.Checked = False Then
            hani1c.Enabled = False
            hani2c.Enabled = False
            hani3c.Enabled = False
            hanikc.Enabled = False
            hanigc.Enabled = False
            hanidc.Enabled = False
            hanihc.Enabled = False
        Else
            hani1c.Enabled = True
            hani2c.Enabled = True
            hani3c.Enabled = True
            hanikc.Enabled = True
            hanigc.Enabled = True
            hanidc.Enabled = True
            hanihc.Enabled = True
        End If
        ' Every range box is then set to match ninm. Turning quests on selects all ranges, and
        ' turning them off clears them rather than only greying them out.
        hani1c.Checked = ninm.Checked
        hani2c.Checked = ninm.Checked
        hani3c.Checked = ninm.Checked
        hanikc.Checked = ninm.Checked
        hanigc.Checked = ninm.Checked
        hanidc.Checked = ninm.Checked
        hanihc.Checked = ninm.Checked


    End Sub
    'クエスト範囲選択キャンセル時の動き：イベント、捕獲、高難易度クエストのチェック削除
    Private Sub checkfunc4()
        ' lret only adds the event, capture and high-difficulty lists under a size range. These
        ' three boxes are therefore disabled when none of hani1c to hani3c is ticked, and their
        ' checked state is left as it was.
        If hani1c.Checked = False And hani2c.Checked = False And hani3c.Checked = False Then
            hanikc.Enabled = False
            hanidc.Enabled = False
            hanihc.Enabled = False
        Else
            hanikc.Enabled = True
            hanidc.Enabled = True
            hanihc.Enabled = True
        End If
    End Sub
    '全ての縛りチェック時の動き：複数人に同一縛りチェック解除
    Private Sub dmfunc()
        ' The two restriction-sharing options only matter when restrictions are rolled, so their
        ' enabled state follows sbr.
        If sbr.Checked = False Then
            dbldm.Enabled = False
            alldm.Enabled = False
        Else
            dbldm.Enabled = True
            alldm.Enabled = True
        End If
    End Sub
    '同一縛り選択時のキャンセル：複数人に同一縛りチェック解除
    Private Sub dmall()
        ' Same-restriction-for-everyone and different-restrictions-per-player are kept mutually
        ' exclusive. dmdbl does the reverse clearing.
        If alldm.Checked = True Then
            dbldm.Checked = False
        End If
    End Sub
    '全員に同一縛り選択時のキャンセル：全員同一縛りチェック解除
    Private Sub dmdbl()
        If dbldm.Checked = True Then
            alldm.Checked = False
        End If
    End Sub

    'テキストリストをデフォルトにする
    Private Sub dflt_Click(sender As Object, e As EventArgs) Handles dfltb.Click
        ' Each line is a quest and its target separated by "/". lret prefixes non-blank lines with
        ' the guild tag and turns the slash into a line break before the target label.
        editlist.Text = "イャンガルルガの狩猟/イャンガルルガ" + vbCrLf + _
        "イャンクックの狩猟/イャンクック" + vbCrLf + _
        "イャンクック亜種の狩猟/イャンクック亜種" + vbCrLf + _
        "キリンの狩猟/キリン" + vbCrLf + _
        "キリン亜種の狩猟/キリン亜種" + vbCrLf + _
        "クシャルダオラの狩猟/クシャルダオラ" + vbCrLf + _
        "ゴア・マガラの狩猟/ゴア・マガラ" + vbCrLf + _
        "シャガルマガラの狩猟/シャガルマガラ" + vbCrLf + _
        "ジンオウガの狩猟/ジンオウガ" + vbCrLf + _
        "ジンオウガ亜種の狩猟/ジンオウガ亜種" + vbCrLf + _
        "ティガレックスの狩猟/ティガレックス" + vbCrLf + _
        "ティガレックス亜種の狩猟/ティガレックス亜種" + vbCrLf + _
        "テオ・テスカトルの狩猟/テオ・テスカトル" + vbCrLf + _
        "ドスランポスの狩猟/ドスランポス" + vbCrLf + _
        "バサルモスの狩猟/バサルモス" + vbCrLf + _
        "バサルモス亜種の狩猟/バサルモス亜種" + vbCrLf + _
        "ブラキディオスの狩猟/ブラキディオス" + vbCrLf + _
        "ラージャンの狩猟/ラージャン"

    End Sub

    'ギルドクエスト変更して保存：ファイル1～4
    Private Sub bakeedit_Click(sender As Object, e As EventArgs) Handles bakeedit.Click
        Dim b As String = slotb.Text
        Dim c As String = editlist.Text
        ' slotb.Text is compared with numbers, so VB converts it to a number for each test. 1 to 3
        ' choose those slots, and any other numeric value falls through to slot 4.
        If b = 1 Then
            Dim streamWriter As System.IO.StreamWriter = New System.IO.StreamWriter("storage\\edit1.ini", False, System.Text.Encoding.GetEncoding("Shift-JIS"))
            streamWriter.Write(c)
            streamWriter.Close()
        ElseIf b = 2 Then
            Dim streamWriter As System.IO.StreamWriter = New System.IO.StreamWriter("storage\\edit2.ini", False, System.Text.Encoding.GetEncoding("Shift-JIS"))
            streamWriter.Write(c)
            streamWriter.Close()
        ElseIf b = 3 Then
            Dim streamWriter As System.IO.StreamWriter = New System.IO.StreamWriter("storage\\edit3.ini", False, System.Text.Encoding.GetEncoding("Shift-JIS"))
            streamWriter.Write(c)
            streamWriter.Close()
        Else
            Dim streamWriter As System.IO.StreamWriter = New System.IO.StreamWriter("storage\\edit4.ini", False, System.Text.Encoding.GetEncoding("Shift-JIS"))
            streamWriter.Write(c)
            streamWriter.Close()
        End If
    End Sub

    'ギルドクエスト読込：ファイル1～4
    Private Sub eatedit_Click(sender As Object, e As EventArgs) Handles eatedit.Click
        ' Uses the same slot mapping as bakeedit_Click, so a slot saved there is read back here.
        Dim a As String = slotb.Text
        If a = 1 Then
            Dim reader2 As StreamReader = _
            New StreamReader("storage\\edit1.ini", _
                             System.Text.Encoding.GetEncoding("Shift-JIS"))
            Dim eat As String
            eat = reader2.ReadToEnd()
            ' VB treats Nothing as an empty string in this comparison, so an empty slot file
            ' leaves the current guild list untouched instead of clearing it.
            If Nothing <> eat Then
                editlist.Text = eat
            End If
            reader2.Close()
        ElseIf a = 2 Then
            Dim reader2 As StreamReader = _
            New StreamReader("storage\\edit2.ini", _
                             System.Text.Encoding.GetEncoding("Shift-JIS"))
            Dim eat As String
            eat = reader2.ReadToEnd()
            If Nothing <> eat Then
                editlist.Text = eat
            End If
            reader2.Close()

        ElseIf a = 3 Then
            Dim reader2 As StreamReader = _
            New StreamReader("storage\\edit3.ini", _
                             System.Text.Encoding.GetEncoding("Shift-JIS"))
            Dim eat As String
            eat = reader2.ReadToEnd()
            If Nothing <> eat Then
                editlist.Text = eat
            End If
            reader2.Close()
        Else
            Dim reader2 As StreamReader = _
            New StreamReader("storage\\edit4.ini", _
                             System.Text.Encoding.GetEncoding("Shift-JIS"))
            Dim eat As String
            eat = reader2.ReadToEnd()
            If Nothing <> eat Then
                editlist.Text = eat
            End If
            reader2.Close()
        End If


    End Sub

    '縛りをデフォルトにする
    Private Sub outmh_Click(sender As Object, e As EventArgs) Handles outmhb.Click
        inlist.Text = "回復薬禁止" + vbCrLf + _
        "回復薬グレート禁止" + vbCrLf + _
        "粉塵・秘薬類禁止" + vbCrLf + _
        "スタミナ回復禁止" + vbCrLf + _
        "ドーピングアイテム禁止" + vbCrLf + _
        "クーラー・ホットドリンク禁止" + vbCrLf + _
        "音爆弾・閃光玉・こやし玉・罠・爆弾禁止" + vbCrLf + _
        "食事禁止" + vbCrLf + _
        "砥石・キレアジ・弾薬調合・弓ビン禁止" + vbCrLf + _
        "10分まで武器不可" + vbCrLf + _
        "ターゲット同エリアでこんがり肉を10個焼く" + vbCrLf + _
        "上位(RARE4以上)武器禁止" + vbCrLf + _
        "2部位防具不可" + vbCrLf + _
        "防具・お守りスキル無し" + vbCrLf + _
        "ダッシュ・緊急回避禁止" + vbCrLf + _
        "攻撃時Rボタン禁止" + vbCrLf + _
        "十字キー封印" + vbCrLf + _
        "片目封印" + vbCrLf + _
        "ポーチ3枠(ガンナー5枠)まで" + vbCrLf + _
        "モンスター討伐ごとに肉お供え" + vbCrLf + _
        "コックピット非表示"
    End Sub

    '縛りリスト変更して保存：ファイル1～9
    Private Sub bakelist_Click(sender As Object, e As EventArgs) Handles bakelist.Click
        Dim a As String = datab.Text
        Dim b As String = inlist.Text
        ' Slots run from 1 to 9. A value outside that range matches no branch, and nothing is
        ' written.
        If a = 1 Then
            Dim streamWriter As System.IO.StreamWriter = New System.IO.StreamWriter("storage\\sblist1.ini", False, System.Text.Encoding.GetEncoding("Shift-JIS"))
            streamWriter.Write(b)
            streamWriter.Close()
        ElseIf a = 2 Then
            Dim streamWriter As System.IO.StreamWriter = New System.IO.StreamWriter("storage\\sblist2.ini", False, System.Text.Encoding.GetEncoding("Shift-JIS"))
            streamWriter.Write(b)
            streamWriter.Close()
        ElseIf a = 3 Then
            Dim streamWriter As System.IO.StreamWriter = New System.IO.StreamWriter("storage\\sblist3.ini", False, System.Text.Encoding.GetEncoding("Shift-JIS"))
            streamWriter.Write(b)
            streamWriter.Close()
        ElseIf a = 4 Then
            Dim streamWriter As System.IO.StreamWriter = New System.IO.StreamWriter("storage\\sblist4.ini", False, System.Text.Encoding.GetEncoding("Shift-JIS"))
            streamWriter.Write(b)
            streamWriter.Close()
        ElseIf a = 5 Then
            Dim streamWriter As System.IO.StreamWriter = New System.IO.StreamWriter("storage\\sblist5.ini", False, System.Text.Encoding.GetEncoding("Shift-JIS"))
            streamWriter.Write(b)
            streamWriter.Close()
        ElseIf a = 6 Then
            Dim streamWriter As System.IO.StreamWriter = New System.IO.StreamWriter("storage\\sblist6.ini", False, System.Text.Encoding.GetEncoding("Shift-JIS"))
            streamWriter.Write(b)
            streamWriter.Close()
        ElseIf a = 7 Then
            Dim streamWriter As System.IO.StreamWriter = New System.IO.StreamWriter("storage\\sblist7.ini", False, System.Text.Encoding.GetEncoding("Shift-JIS"))
            streamWriter.Write(b)
            streamWriter.Close()
        ElseIf a = 8 Then
            Dim streamWriter As System.IO.StreamWriter = New System.IO.StreamWriter("storage\\sblist8.ini", False, System.Text.Encoding.GetEncoding("Shift-JIS"))
            streamWriter.Write(b)
            streamWriter.Close()
        ElseIf a = 9 Then
            Dim streamWriter As System.IO.StreamWriter = New System.IO.StreamWriter("storage\\sblist9.ini", False, System.Text.Encoding.GetEncoding("Shift-JIS"))
            streamWriter.Write(b)
            streamWriter.Close()
        End If
    End Sub

    '縛りリスト読込：ファイル1～9
    Private Sub eatlist_Click(sender As Object, e As EventArgs) Handles eatlist.Click
        Dim a As String = datab.Text
        ' Mirrors bakelist_Click's slot numbers. An empty file leaves inlist as it is, and a value
        ' outside 1 to 9 reads nothing.
        If a = 1 Then
            Dim reader2 As StreamReader = _
            New StreamReader("storage\\sblist1.ini", _
                             System.Text.Encoding.GetEncoding("Shift-JIS"))
            Dim eat As String
            eat = reader2.ReadToEnd()
            If Nothing <> eat Then
                inlist.Text = eat
            End If
            reader2.Close()
        ElseIf a = 2 Then
            Dim reader2 As StreamReader = _
            New StreamReader("storage\\sblist2.ini", _
                             System.Text.Encoding.GetEncoding("Shift-JIS"))
            Dim eat As String
            eat = reader2.ReadToEnd()
            If Nothing <> eat Then
                inlist.Text = eat
            End If
            reader2.Close()
        ElseIf a = 3 Then
            Dim reader2 As StreamReader = _
            New StreamReader("storage\\sblist3.ini", _
                             System.Text.Encoding.GetEncoding("Shift-JIS"))
            Dim eat As String
            eat = reader2.ReadToEnd()
            If Nothing <> eat Then
                inlist.Text = eat
            End If
            reader2.Close()
        ElseIf a = 4 Then
            Dim reader2 As StreamReader = _
            New StreamReader("storage\\sblist4.ini", _
                             System.Text.Encoding.GetEncoding("Shift-JIS"))
            Dim eat As String
            eat = reader2.ReadToEnd()
            If Nothing <> eat Then
                inlist.Text = eat
            End If
            reader2.Close()
        ElseIf a = 5 Then
            Dim reader2 As StreamReader = _
            New StreamReader("storage\\sblist5.ini", _
                             System.Text.Encoding.GetEncoding("Shift-JIS"))
            Dim eat As String
            eat = reader2.ReadToEnd()
            If Nothing <> eat Then
                inlist.Text = eat
            End If
            reader2.Close()
        ElseIf a = 6 Then
            Dim reader2 As StreamReader = _
            New StreamReader("storage\\sblist6.ini", _
                             System.Text.Encoding.GetEncoding("Shift-JIS"))
            Dim eat As String
            eat = reader2.ReadToEnd()
            If Nothing <> eat Then
                inlist.Text = eat
            End If
            reader2.Close()
        ElseIf a = 7 Then
            Dim reader2 As StreamReader = _
            New StreamReader("storage\\sblist7.ini", _
                             System.Text.Encoding.GetEncoding("Shift-JIS"))
            Dim eat As String
            eat = reader2.ReadToEnd()
            If Nothing <> eat Then
                inlist.Text = eat
            End If
            reader2.Close()
        ElseIf a = 8 Then
            Dim reader2 As StreamReader = _
            New StreamReader("storage\\sblist8.ini", _
                             System.Text.Encoding.GetEncoding("Shift-JIS"))
            Dim eat As String
            eat = reader2.ReadToEnd()
            If Nothing <> eat Then
                inlist.Text = eat
            End If
            reader2.Close()
        ElseIf a = 9 Then
            Dim reader2 As StreamReader = _
            New StreamReader("storage\\sblist9.ini", _
                             System.Text.Encoding.GetEncoding("Shift-JIS"))
            Dim eat As String
            eat = reader2.ReadToEnd()
            If Nothing <> eat Then
                inlist.Text = eat
            End If
            reader2.Close()
        End If
    End Sub

    '縛りルーレット
    Private Function dmlret(seedRnd As Long) As String
        Dim outdm As String = ""
        Dim dcns As String
        Dim dmg As String
        ' The tick count is divided by the call counter that lret passes in, so calls within the
        ' same tick still get different seeds. For example, at tick 100000, counters 1 and 2 give
        ' seeds of 100000 and 50000.
        Dim rng As New Random(Environment.TickCount / seedRnd)
        Dim nullcheck As New System.Text.RegularExpressions.Regex("\s")
        Dim dms() As String = {}

        dcns = inlist.Text '縛りリストから取得
        dmg = "縛り："

        ' Removing all whitespace tests for a list with no usable line. In that case the empty
        ' string is returned, and the caller shows only its own leading space.
        If nullcheck.Replace(dcns, "") <> "" Then
            '区切り文字ごとに配列に格納
            dms = Split(dcns, vbCrLf)
            Dim dmrnd As String

            '空白行選ばないよう、選ばれたものが空白であればもう一度乱数を生成
レチャレA:
            ' The retry always ends, because the check above proves that at least one line holds a
            ' non-whitespace character.
            dmrnd = rng.Next(dms.Length)
            If nullcheck.Replace(dms(dmrnd), "") = "" Then
                GoTo レチャレA
            Else
                ' The picked line is returned with the restriction label in front. lret adds a
                ' leading space and compares the whole string across players and rolls.
                outdm = dmg + dms(dmrnd)
            End If

        End If
        Return outdm
    End Function

    Private Sub lret()
        'リスト格納（表示用に整形するプレイヤー名・ツイート用プレイヤー名・武器重複回避用・縛り重複回避用）
        Dim tmpt1() As String = {mnnf0.Text, mnnf1.Text, mnnf2.Text, mnnf3.Text}
        ' tmpt1 gets padded for the on-screen columns, while tabt1 keeps the raw names for the
        ' tweet text.
        Dim tabt1() As String = {mnnf0.Text, mnnf1.Text, mnnf2.Text, mnnf3.Text}
        ' Weapon indices already given out this roll, used by the no-duplicate option. "z" marks
        ' players not yet rolled.
        Dim tabt2() As String = {"z", "z", "z", "z"}
        ' Restriction strings already given out this roll, used when dbldm asks for different
        ' restrictions per player.
        Dim tmpt2() As String = {"z", "z", "z", "z"}
        'ルーレット表示内容
        Dim wepnttl As String = "　武器："
        Dim qsttl As String = "クエスト："
        Dim spc As String = ""
        Dim endline As String = ""
        '内容格納（プレイヤー名・武器・クエスト名と条件それぞれ）
        Dim nams(4) As Long
        ' Largest Shift-JIS byte width among the non-blank names. Blank names keep width 0 in
        ' nams.
        Dim maxnm As Long = 0
        ' Counts the players written so far this roll. Zero marks the first player, whose weapon
        ' and restriction become the shared ones under all1 and alldm.
        Dim prwnc As Long = 0
        Dim bukitx As String = ""
        Dim sbrtx As String = ""
        Dim outtxt2 As String = ""
        Dim outtxt As String = ""
        Dim outtwi As String = ""
        Dim getdm As String = ""
        Dim prdnc As Long = 0
        Dim prqnc As Long = 0
        Dim jukou1 As ArrayList = New ArrayList()
        Dim jjkou1 As ArrayList = New ArrayList()
        Dim ijid As String
        ' Incremented on every dmlret call so each call seeds its Random differently. It starts at
        ' 1 so the first division is by 1.
        Dim seedRnd As Long = 1

        ' Time-seeded generator used for weapon indices and the quest pick. Restriction draws use
        ' dmlret's own generators instead.
        Dim rng As New Random  '乱数生成・リスト番号決定用
        Dim nullcheck As New System.Text.RegularExpressions.Regex("\s")
        Dim j As Long
        'プレイヤー名・武器・クエストの、現在の文字列数を格納
        For i As Integer = 0 To 3
            ' Whitespace-only names are left at width 0 and later skipped as absent players.
            If nullcheck.Replace(tmpt1(i), "") <> "" Then
                nams(i) = count(tmpt1(i))
                If maxnm < nams(i) Then
                    maxnm = nams(i)
                End If
            End If
        Next

        For i As Integer = 0 To 3

            ' Pads each name to the widest one: an odd byte gap gets one half-width space, then
            ' Floor(j/2)+1 full-width spaces are added. For example, with the widest name at 10
            ' bytes and this name at 7, j=3 gives 7+1+4=12 bytes, while the widest name becomes
            ' 10+2=12. The columns therefore line up.
            j = maxnm - nams(i)
            For n As Long = 0 To (j Mod 2 - 1)
                tmpt1(i) = tmpt1(i) + " "
            Next
            For n As Double = 0 To Math.Floor(j / 2)
                tmpt1(i) = tmpt1(i) + "　"
            Next
        Next

        '武器チェック
        If buki.Checked = True Or sbr.Checked = True Then

            For i As Integer = 0 To 3


                ' Blank names were padded with spaces only, so they still count as blank and that
                ' player gets no line.
                If nullcheck.Replace(tmpt1(i), "") <> "" Then
                    If buki.Checked = True Then
                        jukou1.Clear()
                        jjkou1.Clear()
                        ' buka1 pads each weapon to nine full-width characters for the aligned
                        ' display. buka12 holds the same names unpadded for the tweet, at the same
                        ' indices.
                        Dim buka1() As String = _
{"大剣　　　　　　　", "太刀　　　　　　　", "片手剣　　　　　　", _
"双剣　　　　　　　", "ハンマー　　　　　", "狩猟笛　　　　　　", "ランス　　　　　　", _
"ガンランス　　　　", "スラッシュアックス", "チャージアックス　", "操虫棍　　　　　　", "ライトボウガン　　", _
"ヘビィボウガン　　", "弓　　　　　　　　"}
                        Dim buka12() As String = _
{"大剣", "太刀", "片手剣", _
"双剣", "ハンマー", "狩猟笛", "ランス", _
"ガンランス", "スラッシュアックス", "チャージアックス", "操虫棍", "ライトボウガン", _
"ヘビィボウガン", "弓"}
                        '武器情報をリストに格納
                        jukou1.AddRange(buka1)   '武器表示用
                        ' Both lists are rebuilt for each player because the label is written into
                        ' the chosen element below.
                        jjkou1.AddRange(buka12)  '武器重複回避用
ブキチャレンジ1:
                        ' ijid is a String, so the index is stored as its text and converted back
                        ' whenever it is used to index the lists.
                        ijid = rng.Next(jukou1.Count)
                        ' A player never gets the weapon they had in the previous roll.
                        If ijid = nextwepn(i) Then    '前回と同じ選出であれば乱数再生成

                            GoTo ブキチャレンジ1
                        Else
                            ' With no-duplicate weapons, an index already given to any player this
                            ' roll is redrawn. With four players and fourteen weapons, a free
                            ' choice always remains.
                            If kaburi1.Checked = True Then    '武器重複させない設定かどうか
                                For mojiz As Integer = 0 To 3
                                    If tabt2(mojiz) = ijid Then  'tabt2リストに同じものがあれば乱数再生成
                                        GoTo ブキチャレンジ1
                                    End If
                                Next
                                tabt2(i) = ijid

                            End If
                        End If
                        ' Records this player's weapon for the next roll's no-repeat check.
                        nextwepn(i) = ijid

                        ' The label goes into the chosen element itself, so bukitx and sbrtx below
                        ' capture the labelled text.
                        jukou1(ijid) = wepnttl & jukou1(ijid)
                        jjkou1(ijid) = wepnttl & jjkou1(ijid)
                        ' Under all1, the first player's labelled weapon is saved here and copied
                        ' over every later player's pick further down.
                        If all1.Checked = True And prwnc = 0 Then    '武器選択実行時一発目の時。

                            bukitx = jukou1(ijid)
                            sbrtx = jjkou1(ijid)
                        End If

                    Else    '武器選択を行っていない場合（ルーレット結果用処理をした後武器を空にする）

                        ' Without weapon rolling, a single empty entry at index 0 lets the output
                        ' line below be built the same way.
                        jukou1.Clear()
                        jjkou1.Clear()
                        jukou1.Add("")
                        jjkou1.Add("")
                        ijid = 0
                    End If

                    If sbr.Checked = True Then
REROLLDM:

                        ' Loops until a restriction differs from this player's previous one, or
                        ' until 100 repeats of it have been drawn. That limit bounds the loop when
                        ' the list offers no alternative.
                        Do

                            ' The leading full-width space separates the restriction from the
                            ' weapon. With a blank list, the result is just that space.
                            getdm = "　" + dmlret(seedRnd)
                            seedRnd = seedRnd + 1
                            If dbldm.Checked = True Then '複数人同一縛り設定：同じプレイヤーの際、縛りが前回と異なる状態となるまで乱数生成
                                prqnc = prqnc + 1
                                ' With dbldm, a restriction already given to another player this
                                ' roll is redrawn. After 200 tries a duplicate is accepted, so a
                                ' list with fewer distinct lines than players still ends. GoTo
                                ' REROLLDM leaves the Do and re-enters it.
                                For mojiz As Integer = 0 To 3
                                    If tmpt2(mojiz) = getdm Then
                                        If prqnc < 200 Then
                                            GoTo REROLLDM
                                        End If
                                    End If
                                Next
                                tmpt2(i) = getdm
                                prqnc = 0
                            End If

                            ' When the draw equals last roll's restriction, the counter allows the
                            ' repeat only after 100 such draws.
                            If getdm = nextdm(i) Then '前回と同じ選出ならば同じプレイヤーの次回同一選出を許可する
                                prdnc = prdnc + 1
                                If prdnc >= 100 Then Exit Do
                            Else
                                Exit Do
                            End If
                        Loop

                        ' Stores the restriction actually drawn for this player, before any alldm
                        ' override below.
                        nextdm(i) = getdm
                        prdnc = 0 'カウントをリセット
                        ' Under alldm, the first player's restriction is kept for everyone. Later
                        ' players still draw one, but it is replaced below.
                        If alldm.Checked = True And prwnc = 0 Then    '縛り選択一発目の時全員同一縛り設定なら代入
                            outtxt2 = getdm  '全員の縛りリストを格納
                        End If

                    End If

                    ' Under all1, the drawn weapon is replaced with the first player's. The first
                    ' player simply writes its own value back.
                    If buki.Checked = True And all1.Checked = True Then
                        jukou1(ijid) = bukitx
                        jjkou1(ijid) = sbrtx
                    End If
                    If sbr.Checked = True AndAlso alldm.Checked = True Then
                        getdm = outtxt2
                    End If
                    ' Every line after the first is preceded by a full-width space and CRLF. The
                    ' first line, with spc and endline still empty, gets neither.
                    outtxt = outtxt & spc & endline & tmpt1(i) & "　" & jukou1(ijid) & getdm
                    ' The tweet line uses the raw name and the unpadded weapon. The weapon label's
                    ' own leading space separates them.
                    outtwi = outtwi & endline & tabt1(i) & jjkou1(ijid) & getdm
                    '武器・縛り表示用
                    spc = "　"
                    ' Set after the first line so that later lines and the quest block start on a
                    ' new line.
                    endline = vbCrLf
                    prwnc = prwnc + 1

                End If
            Next

        End If
        ' hanikc adds lists under hani1c and hani3c, hanidc under hani1c, hani2c and hani3c, and
        ' hanihc under hani1c. The guild list counts as a range only when it has a non-blank line.
        If ninm.Checked = True AndAlso (hani1c.Checked = True Or hani2c.Checked = True Or hani3c.Checked = True Or (hanigc.Checked = True AndAlso nullcheck.Replace(editlist.Text, "") <> "")) Then

            ' Pool of candidate quests assembled from the ticked ranges. Each entry has the form
            ' "quest/target".
            Dim questlist1 As ArrayList = New ArrayList()
            Dim questhanihc1() As String = {"★4　紫色の毒怪鳥/ゲリョス亜種", "★4　馬力、怪力、テツカブラ！/テツカブラ", _
"★4　牙獣の品格/ババコンガ亜種", _
"★4　ネルスキュラに愛を込めて/ネルスキュラ", "★4　桃色大将ババコンガ/ババコンガ", _
"★5　リオレイア亜種、現る/リオレイア亜種", _
"★5　ザボアザギルの狩猟依頼/ザボアザギル", "★5　地底洞窟に降り立つ赤い影/フルフル亜種", _
"★5　狩られた、ガララアジャラに！/ガララアジャラ", _
"★5　跳梁し意思を用いず悪成さば/ゴア・マガラ", "★5　狩られる前に狩れ！/ジンオウガ", _
"★5　重甲虫ゲネル・セルタス/ゲネル・セルタス", "★5　轟竜ティガレックス/ティガレックス", _
"★5　地底火山の生ける鎧/グラビモス", "★6　黒き鎧・グラビモス亜種！/グラビモス亜種", _
"★6　藍より蒼き、空の王者/リオレウス亜種", "★6　獄狼竜/ジンオウガ亜種", _
"★6　黒虎咆哮/ティガレックス亜種", "★6　爆破、時々ブラキディオス/ブラキディオス", _
"★7　貪食の恐王/イビルジョー", "★7　白銀の火輪/リオレウス希少種", _
"★7　黄金の月輪/リオレイア希少種", "★7　破天大轟/ティガレックス希少種"}
            Dim questhanihc2() As String = {"★4　ケチャワチャ捕獲の策/ケチャワチャ(捕獲)", _
"★5　陸の女王、捕獲作戦！/リオレイア(捕獲)"}
            Dim questhanihcL2() As String = {"★4　喧嘩両成敗！/ドスジャギィ×2", _
"★4　徹甲虫たちの生存競争/アルセルタス×2", "★4　人騒がせないたずら者たち/ケチャワチャ×2", "★4　朝雨狩猟の腕まくり/ドスゲネポス、テツカブラ", _
"★4　金と緑の牙獣旋風/ケチャワチャ、ババコンガ亜種", "★4　地底洞窟の相撲大会/テツカブラ×2", _
"★4　闇に沈んだ暗殺者たち/ネルスキュラ×2", "★5　イーオスの親玉たち/ドスイーオス×2", _
"★5　月光アイスダンス/ウルクスス×2", "★5　氷上のコンビネーション！/ザボアザギル、ウルクスス", _
"★5　大地に響く狩猟曲/ガララアジャラ、リオレイア", "★5　華麗なる魅惑色と桜色/フルフル亜種、リオレイア亜種", _
"★5　紅白娘に電撃告白/フルフル、フルフル亜種", "★5　燃え上がる双炎/リオレイア、リオレウス", _
"★5　鎧竜と轟竜はかく語りき/グラビモス、ティガレックス", _
"★7　太陽と月が交わる刻/リオレウス希少種、リオレイア希少種"}
            Dim questhanihcL4() As String = {"★4　ゲリョスな季節/ゲリョス×n (n=2～10)", _
            "★4　自己主張の激しい者達/アルセルタス、ババコンガ、ゲリョス", _
            "★5　飛竜達の集い/リオレイア、リオレウス、ティガレックス", _
            "★5　原生林の救助大作戦！/ガララアジャラ、グラビモス、ゴア・マガラ"}
            Dim EHIHC() As String = {"★5　高難度：狂竜戦線・轟きあり！/ティガレックス", "★5　高難度：青天の霹靂/ジンオウガ", _
"★5　高難度：空を覆う不吉な翼/リオレウス", _
"★5　高難度：重厚で重甲な晩餐？/ゲネル・セルタス", "★7　高難度：廻り集いて回帰せん/シャガルマガラ", _
"★7　高難度：獄炎に座す、覇たる者/アカムトルム", "★7　高難度：千の剣/ダラ・アマデュラ", _
"★7　高難度：悪天候を司る龍/クシャルダオラ", "★7　高難度：牙を持つ太陽/テオ・テスカトル", _
"★7　高難度：金獅子の暴走を止めよ/ラージャン", "★7　高難度：砂海を割る古戦艇/ダレン・モーラン", _
"★7　高難度：狩人は天晴の夢を見る/クシャルダオラ", "★7　高難度：怒髪に挑む無謀の極み/激昂したラージャン", _
"★7　高難度：豪勇の証明/ダレン・モーラン", "★7　高難度：横行覇道アカムトルム/アカムトルム", _
"★7　高難度：伝説の黒龍/ミラボレアス", "★7　高難度：千古不易を謳う王/ダラ・アマデュラ"}
            Dim EHIHCL2() As String = {"★6　高難度：黒轟竜を捕らえて参れ！/ティガレックス亜種(捕獲)", _
"★6　高難度：グラビモス亜種の捕獲/グラビモス亜種(捕獲)", "★6　高難度：獄狼竜の捕獲依頼/ジンオウガ亜種(捕獲)", _
"★6　高難度：リオレウス亜種の捕獲/リオレウス亜種(捕獲)", _
"★6　高難度：粉骨砕竜、捕獲用意！/ブラキディオス(捕獲)"}
            Dim EHIHCL2O() As String = {"★6　高難度：黒轟竜を捕らえて参れ！/ティガレックス亜種(捕獲)", _
"★6　高難度：グラビモス亜種の捕獲/グラビモス亜種(捕獲)", "★6　高難度：獄狼竜の捕獲依頼/ジンオウガ亜種(捕獲)", _
"★6　高難度：リオレウス亜種の捕獲/リオレウス亜種(捕獲)", _
"★6　高難度：粉骨砕竜、捕獲用意！/ブラキディオス(捕獲)"}
            Dim EHIHCLL4() As String = {"★6　高難度：地底火山、炎上す/グラビモス亜種、ティガレックス亜種、ブラキディオス", _
            "★7　高難度：女王達よ、拝顔の賜り/リオレイア、リオレイア亜種、リオレイア希少種", _
            "★7　高難度：王者達よ、拝謁の至福/リオレウス、リオレウス亜種、リオレウス希少種"}

            Dim tmptab As String() = {}

            ' Guild list lines are split on CRLF. Blank lines stay in the array, so the pool may
            ' hold empty entries, which the draw below skips.
            tmptab = Split(editlist.Text, vbCrLf)
            'クエストの内容も格納
            For i As Integer = 0 To tmptab.Length - 1
                ' Only non-blank lines get the guild tag, so blank ones stay blank and remain
                ' skippable.
                If nullcheck.Replace(tmptab(i), "") <> "" Then
                    tmptab(i) = "ギルド　" & tmptab(i)
                End If
            Next
            Dim questhanihcEV() As String = {"イベント　カプ本・マスコット対決！/テツカブラ", _
"イベント　サンデー・闇に巣食う者/ネルスキュラ", "イベント　JUMP・極小鎧竜大熱戦/グラビモス", _
"イベント　マガジン・鋼龍飛翔！/クシャルダオラ", "イベント　総べてを屠り、喰らう者/怒り喰らうイビルジョー", _
"イベント　ゼルダの伝説・決戦の猛炎覇竜/アカムトルム", _
"イベント　女王の座を賭けた戦い！/リオレイア希少種", _
"イベント　頭の頂きに銀陽は輝く/リオレウス希少種", "イベント　JUMP・決戦、炎の王！！/テオ・テスカトル", _
"イベント　OP・氷の国から来た牙獣/ウルクスス", "イベント　驚天轟地/ティガレックス希少種", _
"イベント　JUMP・黒雷に染まる銀世界/ジンオウガ亜種", "イベント　USJ・ザボアザギル・3D/サボアザギル", _
"イベント　よみがえる黒龍伝説/ミラボレアス", "イベント　ゼルダの伝説・決戦の猛炎覇竜/アカムトルム", _
"イベント　紅龍来降/ミラボレアス【紅龍】", "イベント　範馬刃牙・男一代/ブラキディオス", _
"イベント　範馬刃牙・地上最強の食卓/イビルジョー"}
            Dim questhanihcEVL4() As String = {"イベント　マリオ・キノコ好きブラザーズ/ババコンガ、ババコンガ亜種", _
"イベント　ファミ通・ケチャワチャ包囲網/ケチャワチャ×2", _
"イベント　電撃・赤き飛竜の双雷/フルフル亜種×2", "イベント　クローズ・ヘッド達の激突！/ドスイーオス×2", _
"イベント　モンハン部・赤組白組応援歌/ウルクスス、ババコンガ", "イベント　かくもめでたきキリンかな/キリン、キリン亜種", _
"イベント　電撃・閃烈なる狩人達/ジンオウガ×2", "イベント　USJ・蒼と金の熱き競演！/リオレウス亜種、リオレイア希少種", _
"イベント　OP・最強の宴/激昂したラージャン、怒り喰らうイビルジョー", "イベント　大自然に響く狩猟賛歌/ガララアジャラ、テツカブラ"}

            Dim questhanihcEV4() As String = {"イベント　ゼルダの伝説・力と知恵と勇気/ジンオウガ、キリン、ラージャン"}
            '選択されたクエスト種類のリストを統合する
            If hani1c.Checked = True Then

                questlist1.AddRange(questhanihc1)


                If hanikc.Checked = True Then
                    questlist1.AddRange(EHIHC)
                End If
                If hanidc.Checked = True Then
                    questlist1.AddRange(questhanihcEV)
                End If
                If hanihc.Checked = True Then
                    questlist1.AddRange(questhanihc2)
                    If hanikc.Checked = True Then
                        questlist1.AddRange(EHIHCL2)
                    End If
                End If
            End If

            ' The second size range adds the two-monster list, plus its event list when hanidc is
            ' ticked.
            If hani2c.Checked = True Then
                questlist1.AddRange(questhanihcL2)
                If hanidc.Checked = True Then
                    questlist1.AddRange(questhanihcEVL4)
                End If
            End If
            If hani3c.Checked = True Then

                questlist1.AddRange(questhanihcL4)
                If hanikc.Checked = True Then
                    questlist1.AddRange(EHIHCLL4)
                End If
                If hanidc.Checked = True Then
                    questlist1.AddRange(questhanihcEV4)
                End If

            End If
            ' The guild lines join the pool whenever hanigc is ticked, even if they are all blank,
            ' as long as another range supplied entries.
            If hanigc.Checked = True Then
                questlist1.AddRange(tmptab)
            End If


            Dim prcn As Long = 0
            '選ばれたクエストが前回の選出と異なっていればテキストに入力
            Dim jnr As Long
REROLLQ:
            ' Draws uniformly over pool entries, so a string that appears more than once in the
            ' pool is proportionally more likely to come up.
            jnr = rng.Next(questlist1.Count)
            If nullcheck.Replace(questlist1(jnr), "") = "" Then
                GoTo REROLLQ
            Else
                prcn = prcn + 1

                ' The first 99 non-blank draws reject any quest in the ten-slot history. Draws 100
                ' to 149 reject only the previous quest, and from the 150th any draw is accepted, so
                ' a pool of ten or fewer quests still finishes. Blank draws are not counted, and the
                ' check above the quest block keeps a non-blank entry in the pool.
                If prcn < 100 Then
                    For mojiz As Integer = 0 To 9
                        If nextqest(mojiz) = questlist1(jnr) Then
                            GoTo REROLLQ
                        End If
                    Next
                ElseIf prcn < 150 Then
                    'クエスト数が10以内ならば同じクエスト選出許可
                    If anyqest Mod 10 = 0 Then
                        If nextqest(9) = questlist1(jnr) Then
                            GoTo REROLLQ
                        End If
                    ElseIf nextqest(anyqest Mod 10 - 1) = questlist1(jnr) Then
                        GoTo REROLLQ
                    End If
                End If
            End If

            ' The quest is written into the ring slot after the previous one. For example, with
            ' anyqest at 13, the previous quest sits in slot 2 and this one goes to slot 3.
            nextqest(anyqest Mod 10) = questlist1(jnr)
            anyqest = anyqest + 1
            ' Replace turns every "/" into a line break and the target label, so a guild line with
            ' several slashes shows several target lines. The two spc/endline pairs leave a gap
            ' after the player lines; with no player lines, both are empty.
            outtxt = outtxt & spc & endline & spc & endline & qsttl & questlist1(jnr).replace("/", "　" & vbCrLf & "ターゲット：")
            outtwi = outtwi & endline & endline & qsttl & questlist1(jnr).replace("/", "　" & vbCrLf & "ターゲット：")
        End If
        ' The shown text is replaced on every roll, even when the new text is empty.
        copypebox.Text = outtxt

        If send.Checked = True Then     'ツイートする場合
            ' The tweet text is URL-encoded and placed in the text parameter of the Twitter intent
            ' URL. The embedded browser on twitab then opens that URL.
            outtwi = System.Web.HttpUtility.UrlEncode(outtwi)
            outtwi = "https://twitter.com/intent/tweet?text=" + outtwi
            Dim uri As System.Uri = New System.Uri(outtwi)
            lrettab.SelectedTab = twitab
            twitwd.Url = uri
        End If
        If clip.Checked = True AndAlso outtxt <> "" Then   'クリップボード出力のチェックがあればクリップボードへコピー
            ' Clipboard.SetText throws on an empty string, so a roll with no player line and no
            ' quest copies nothing.
            My.Computer.Clipboard.SetText(outtxt)
        End If

    End Sub

    ''' <summary>
    ''' Returns the Shift-JIS byte length, where full-width characters count two and ASCII
    ''' characters count one; for example, "Aあ" gives 3. lret uses it as a display width.
    ''' </summary>
    Public Function count(ByVal stl As String) As Long
        Return System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(stl)
    End Function
End Class
