<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.lrettab = New System.Windows.Forms.TabControl()
        Me.lretmain = New System.Windows.Forms.TabPage()
        Me.copypebox = New System.Windows.Forms.TextBox()
        Me.lretbt = New System.Windows.Forms.Button()
        Me.hanidc = New System.Windows.Forms.CheckBox()
        Me.hanigc = New System.Windows.Forms.CheckBox()
        Me.hanihc = New System.Windows.Forms.CheckBox()
        Me.hanikc = New System.Windows.Forms.CheckBox()
        Me.hani3c = New System.Windows.Forms.CheckBox()
        Me.hani2c = New System.Windows.Forms.CheckBox()
        Me.hani1c = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.send = New System.Windows.Forms.CheckBox()
        Me.alldm = New System.Windows.Forms.CheckBox()
        Me.dbldm = New System.Windows.Forms.CheckBox()
        Me.clip = New System.Windows.Forms.CheckBox()
        Me.all1 = New System.Windows.Forms.CheckBox()
        Me.kaburi1 = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.sbr = New System.Windows.Forms.CheckBox()
        Me.ninm = New System.Windows.Forms.CheckBox()
        Me.buki = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.mnnf0 = New System.Windows.Forms.TextBox()
        Me.mnnf3 = New System.Windows.Forms.TextBox()
        Me.mnnf2 = New System.Windows.Forms.TextBox()
        Me.mnnf1 = New System.Windows.Forms.TextBox()
        Me.gildedit = New System.Windows.Forms.TabPage()
        Me.slotb = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.bakeedit = New System.Windows.Forms.Button()
        Me.eatedit = New System.Windows.Forms.Button()
        Me.dfltb = New System.Windows.Forms.Button()
        Me.editlist = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dmedit = New System.Windows.Forms.TabPage()
        Me.datab = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.bakelist = New System.Windows.Forms.Button()
        Me.eatlist = New System.Windows.Forms.Button()
        Me.outmhb = New System.Windows.Forms.Button()
        Me.inlist = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.twitab = New System.Windows.Forms.TabPage()
        Me.twitwd = New System.Windows.Forms.WebBrowser()
        Me.lrettab.SuspendLayout
        Me.lretmain.SuspendLayout
        Me.gildedit.SuspendLayout
        Me.dmedit.SuspendLayout
        Me.twitab.SuspendLayout
        Me.SuspendLayout
        '
        'lrettab
        '
        Me.lrettab.AllowDrop = true
        Me.lrettab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lrettab.Controls.Add(Me.lretmain)
        Me.lrettab.Controls.Add(Me.gildedit)
        Me.lrettab.Controls.Add(Me.dmedit)
        Me.lrettab.Controls.Add(Me.twitab)
        Me.lrettab.Location = New System.Drawing.Point(0, 0)
        Me.lrettab.Name = "lrettab"
        Me.lrettab.Padding = New System.Drawing.Point(0, 0)
        Me.lrettab.SelectedIndex = 0
        Me.lrettab.Size = New System.Drawing.Size(664, 583)
        Me.lrettab.TabIndex = 0
        '
        'lretmain
        '
        Me.lretmain.AutoScroll = true
        Me.lretmain.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.lretmain.Controls.Add(Me.copypebox)
        Me.lretmain.Controls.Add(Me.lretbt)
        Me.lretmain.Controls.Add(Me.hanidc)
        Me.lretmain.Controls.Add(Me.hanigc)
        Me.lretmain.Controls.Add(Me.hanihc)
        Me.lretmain.Controls.Add(Me.hanikc)
        Me.lretmain.Controls.Add(Me.hani3c)
        Me.lretmain.Controls.Add(Me.hani2c)
        Me.lretmain.Controls.Add(Me.hani1c)
        Me.lretmain.Controls.Add(Me.Label8)
        Me.lretmain.Controls.Add(Me.send)
        Me.lretmain.Controls.Add(Me.alldm)
        Me.lretmain.Controls.Add(Me.dbldm)
        Me.lretmain.Controls.Add(Me.clip)
        Me.lretmain.Controls.Add(Me.all1)
        Me.lretmain.Controls.Add(Me.kaburi1)
        Me.lretmain.Controls.Add(Me.Label7)
        Me.lretmain.Controls.Add(Me.sbr)
        Me.lretmain.Controls.Add(Me.ninm)
        Me.lretmain.Controls.Add(Me.buki)
        Me.lretmain.Controls.Add(Me.Label6)
        Me.lretmain.Controls.Add(Me.Label5)
        Me.lretmain.Controls.Add(Me.Label4)
        Me.lretmain.Controls.Add(Me.Label3)
        Me.lretmain.Controls.Add(Me.Label2)
        Me.lretmain.Controls.Add(Me.Label1)
        Me.lretmain.Controls.Add(Me.mnnf0)
        Me.lretmain.Controls.Add(Me.mnnf3)
        Me.lretmain.Controls.Add(Me.mnnf2)
        Me.lretmain.Controls.Add(Me.mnnf1)
        Me.lretmain.Location = New System.Drawing.Point(4, 26)
        Me.lretmain.Name = "lretmain"
        Me.lretmain.Padding = New System.Windows.Forms.Padding(3)
        Me.lretmain.Size = New System.Drawing.Size(656, 553)
        Me.lretmain.TabIndex = 0
        Me.lretmain.Text = "ルーレット"
        '
        'copypebox
        '
        Me.copypebox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.copypebox.BackColor = System.Drawing.Color.Azure
        Me.copypebox.Font = New System.Drawing.Font("TGothic-GT01", 11!)
        Me.copypebox.ForeColor = System.Drawing.Color.DarkBlue
        Me.copypebox.Location = New System.Drawing.Point(8, 378)
        Me.copypebox.Multiline = true
        Me.copypebox.Name = "copypebox"
        Me.copypebox.Size = New System.Drawing.Size(642, 169)
        Me.copypebox.TabIndex = 29
        Me.copypebox.Text = "ここに結果が表示されます。"
        '
        'lretbt
        '
        Me.lretbt.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lretbt.BackColor = System.Drawing.Color.FromArgb(CType(CType(210,Byte),Integer), CType(CType(240,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.lretbt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lretbt.Font = New System.Drawing.Font("TGothic-GT01", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.lretbt.Location = New System.Drawing.Point(257, 346)
        Me.lretbt.Name = "lretbt"
        Me.lretbt.Size = New System.Drawing.Size(140, 23)
        Me.lretbt.TabIndex = 28
        Me.lretbt.Text = "ルーレットスタート"
        Me.lretbt.UseVisualStyleBackColor = false
        '
        'hanidc
        '
        Me.hanidc.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.hanidc.AutoSize = true
        Me.hanidc.Checked = true
        Me.hanidc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.hanidc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hanidc.Location = New System.Drawing.Point(364, 320)
        Me.hanidc.Name = "hanidc"
        Me.hanidc.Size = New System.Drawing.Size(155, 20)
        Me.hanidc.TabIndex = 27
        Me.hanidc.Text = "イベントクエスト"
        Me.hanidc.UseVisualStyleBackColor = true
        '
        'hanigc
        '
        Me.hanigc.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.hanigc.AutoSize = true
        Me.hanigc.Checked = true
        Me.hanigc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.hanigc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hanigc.Location = New System.Drawing.Point(219, 320)
        Me.hanigc.Name = "hanigc"
        Me.hanigc.Size = New System.Drawing.Size(139, 20)
        Me.hanigc.TabIndex = 26
        Me.hanigc.Text = "ギルドクエスト"
        Me.hanigc.UseVisualStyleBackColor = true
        '
        'hanihc
        '
        Me.hanihc.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.hanihc.AutoSize = true
        Me.hanihc.Checked = true
        Me.hanihc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.hanihc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hanihc.Location = New System.Drawing.Point(154, 320)
        Me.hanihc.Name = "hanihc"
        Me.hanihc.Size = New System.Drawing.Size(59, 20)
        Me.hanihc.TabIndex = 25
        Me.hanihc.Text = "捕獲"
        Me.hanihc.UseVisualStyleBackColor = true
        '
        'hanikc
        '
        Me.hanikc.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.hanikc.AutoSize = true
        Me.hanikc.Checked = true
        Me.hanikc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.hanikc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hanikc.Location = New System.Drawing.Point(429, 294)
        Me.hanikc.Name = "hanikc"
        Me.hanikc.Size = New System.Drawing.Size(91, 20)
        Me.hanikc.TabIndex = 24
        Me.hanikc.Text = "高難易度"
        Me.hanikc.UseVisualStyleBackColor = true
        '
        'hani3c
        '
        Me.hani3c.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.hani3c.AutoSize = true
        Me.hani3c.Checked = true
        Me.hani3c.CheckState = System.Windows.Forms.CheckState.Checked
        Me.hani3c.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hani3c.Location = New System.Drawing.Point(332, 294)
        Me.hani3c.Name = "hani3c"
        Me.hani3c.Size = New System.Drawing.Size(91, 20)
        Me.hani3c.TabIndex = 23
        Me.hani3c.Text = "連続狩猟"
        Me.hani3c.UseVisualStyleBackColor = true
        '
        'hani2c
        '
        Me.hani2c.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.hani2c.AutoSize = true
        Me.hani2c.Checked = true
        Me.hani2c.CheckState = System.Windows.Forms.CheckState.Checked
        Me.hani2c.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hani2c.Location = New System.Drawing.Point(267, 294)
        Me.hani2c.Name = "hani2c"
        Me.hani2c.Size = New System.Drawing.Size(59, 20)
        Me.hani2c.TabIndex = 22
        Me.hani2c.Text = "二頭"
        Me.hani2c.UseVisualStyleBackColor = true
        '
        'hani1c
        '
        Me.hani1c.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.hani1c.AutoSize = true
        Me.hani1c.Checked = true
        Me.hani1c.CheckState = System.Windows.Forms.CheckState.Checked
        Me.hani1c.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hani1c.Location = New System.Drawing.Point(138, 294)
        Me.hani1c.Name = "hani1c"
        Me.hani1c.Size = New System.Drawing.Size(123, 20)
        Me.hani1c.TabIndex = 21
        Me.hani1c.Text = "上位大型単体"
        Me.hani1c.UseVisualStyleBackColor = true
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label8.AutoSize = true
        Me.Label8.Font = New System.Drawing.Font("TGothic-GT01", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label8.Location = New System.Drawing.Point(280, 275)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 16)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "クエスト範囲"
        '
        'send
        '
        Me.send.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.send.AutoSize = true
        Me.send.Cursor = System.Windows.Forms.Cursors.Hand
        Me.send.Location = New System.Drawing.Point(356, 235)
        Me.send.Name = "send"
        Me.send.Size = New System.Drawing.Size(131, 20)
        Me.send.TabIndex = 19
        Me.send.Text = "twitterに投稿"
        Me.send.UseVisualStyleBackColor = true
        '
        'alldm
        '
        Me.alldm.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.alldm.AutoSize = true
        Me.alldm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.alldm.Enabled = false
        Me.alldm.Location = New System.Drawing.Point(493, 209)
        Me.alldm.Name = "alldm"
        Me.alldm.Size = New System.Drawing.Size(107, 20)
        Me.alldm.TabIndex = 18
        Me.alldm.Text = "縛りを統一"
        Me.alldm.UseVisualStyleBackColor = true
        '
        'dbldm
        '
        Me.dbldm.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.dbldm.AutoSize = true
        Me.dbldm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dbldm.Enabled = false
        Me.dbldm.Location = New System.Drawing.Point(332, 209)
        Me.dbldm.Name = "dbldm"
        Me.dbldm.Size = New System.Drawing.Size(155, 20)
        Me.dbldm.TabIndex = 17
        Me.dbldm.Text = "縛り重複させない"
        Me.dbldm.UseVisualStyleBackColor = true
        '
        'clip
        '
        Me.clip.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.clip.AutoSize = true
        Me.clip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.clip.Location = New System.Drawing.Point(163, 235)
        Me.clip.Name = "clip"
        Me.clip.Size = New System.Drawing.Size(187, 20)
        Me.clip.TabIndex = 16
        Me.clip.Text = "クリップボードに出力"
        Me.clip.UseVisualStyleBackColor = true
        '
        'all1
        '
        Me.all1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.all1.AutoSize = true
        Me.all1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.all1.Location = New System.Drawing.Point(219, 209)
        Me.all1.Name = "all1"
        Me.all1.Size = New System.Drawing.Size(107, 20)
        Me.all1.TabIndex = 15
        Me.all1.Text = "武器を統一"
        Me.all1.UseVisualStyleBackColor = true
        '
        'kaburi1
        '
        Me.kaburi1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.kaburi1.AutoSize = true
        Me.kaburi1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.kaburi1.Location = New System.Drawing.Point(58, 209)
        Me.kaburi1.Name = "kaburi1"
        Me.kaburi1.Size = New System.Drawing.Size(155, 20)
        Me.kaburi1.TabIndex = 14
        Me.kaburi1.Text = "武器重複させない"
        Me.kaburi1.UseVisualStyleBackColor = true
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label7.AutoSize = true
        Me.Label7.Font = New System.Drawing.Font("TGothic-GT01", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label7.Location = New System.Drawing.Point(310, 190)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 16)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "設定"
        '
        'sbr
        '
        Me.sbr.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.sbr.AutoSize = true
        Me.sbr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.sbr.Location = New System.Drawing.Point(381, 156)
        Me.sbr.Name = "sbr"
        Me.sbr.Size = New System.Drawing.Size(59, 20)
        Me.sbr.TabIndex = 12
        Me.sbr.Text = "縛り"
        Me.sbr.UseVisualStyleBackColor = true
        '
        'ninm
        '
        Me.ninm.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.ninm.AutoSize = true
        Me.ninm.Checked = true
        Me.ninm.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ninm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ninm.Location = New System.Drawing.Point(284, 156)
        Me.ninm.Name = "ninm"
        Me.ninm.Size = New System.Drawing.Size(91, 20)
        Me.ninm.TabIndex = 11
        Me.ninm.Text = "クエスト"
        Me.ninm.UseVisualStyleBackColor = true
        '
        'buki
        '
        Me.buki.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.buki.AutoSize = true
        Me.buki.Checked = true
        Me.buki.CheckState = System.Windows.Forms.CheckState.Checked
        Me.buki.Cursor = System.Windows.Forms.Cursors.Hand
        Me.buki.Location = New System.Drawing.Point(219, 156)
        Me.buki.Name = "buki"
        Me.buki.Size = New System.Drawing.Size(59, 20)
        Me.buki.TabIndex = 10
        Me.buki.Text = "武器"
        Me.buki.UseVisualStyleBackColor = true
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label6.AutoSize = true
        Me.Label6.Font = New System.Drawing.Font("TGothic-GT01", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label6.Location = New System.Drawing.Point(264, 137)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(127, 16)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "ルーレット内容"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label5.AutoSize = true
        Me.Label5.Font = New System.Drawing.Font("TGothic-GT01", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label5.Location = New System.Drawing.Point(281, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 16)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "プレイヤー名"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label4.AutoSize = true
        Me.Label4.Font = New System.Drawing.Font("TGothic-GT01", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label4.Location = New System.Drawing.Point(254, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "1:"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label3.AutoSize = true
        Me.Label3.Font = New System.Drawing.Font("TGothic-GT01", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label3.Location = New System.Drawing.Point(254, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "4:"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label2.AutoSize = true
        Me.Label2.Font = New System.Drawing.Font("TGothic-GT01", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label2.Location = New System.Drawing.Point(254, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "2:"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("TGothic-GT01", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label1.Location = New System.Drawing.Point(254, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "3:"
        '
        'mnnf0
        '
        Me.mnnf0.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.mnnf0.BackColor = System.Drawing.Color.Azure
        Me.mnnf0.Font = New System.Drawing.Font("TGothic-GT01", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.mnnf0.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnnf0.Location = New System.Drawing.Point(280, 30)
        Me.mnnf0.Name = "mnnf0"
        Me.mnnf0.Size = New System.Drawing.Size(109, 19)
        Me.mnnf0.TabIndex = 3
        Me.mnnf0.Text = "ハンター1"
        '
        'mnnf3
        '
        Me.mnnf3.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.mnnf3.BackColor = System.Drawing.Color.Azure
        Me.mnnf3.Font = New System.Drawing.Font("TGothic-GT01", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.mnnf3.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnnf3.Location = New System.Drawing.Point(280, 104)
        Me.mnnf3.Name = "mnnf3"
        Me.mnnf3.Size = New System.Drawing.Size(110, 19)
        Me.mnnf3.TabIndex = 2
        Me.mnnf3.Text = "ハンター4"
        '
        'mnnf2
        '
        Me.mnnf2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.mnnf2.BackColor = System.Drawing.Color.Azure
        Me.mnnf2.Font = New System.Drawing.Font("TGothic-GT01", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.mnnf2.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnnf2.Location = New System.Drawing.Point(280, 79)
        Me.mnnf2.Name = "mnnf2"
        Me.mnnf2.Size = New System.Drawing.Size(110, 19)
        Me.mnnf2.TabIndex = 1
        Me.mnnf2.Text = "ハンター3"
        '
        'mnnf1
        '
        Me.mnnf1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.mnnf1.BackColor = System.Drawing.Color.Azure
        Me.mnnf1.Font = New System.Drawing.Font("TGothic-GT01", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.mnnf1.ForeColor = System.Drawing.Color.DarkBlue
        Me.mnnf1.Location = New System.Drawing.Point(280, 54)
        Me.mnnf1.Name = "mnnf1"
        Me.mnnf1.Size = New System.Drawing.Size(110, 19)
        Me.mnnf1.TabIndex = 0
        Me.mnnf1.Text = "ハンター2"
        '
        'gildedit
        '
        Me.gildedit.AutoScroll = true
        Me.gildedit.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.gildedit.Controls.Add(Me.slotb)
        Me.gildedit.Controls.Add(Me.Label10)
        Me.gildedit.Controls.Add(Me.bakeedit)
        Me.gildedit.Controls.Add(Me.eatedit)
        Me.gildedit.Controls.Add(Me.dfltb)
        Me.gildedit.Controls.Add(Me.editlist)
        Me.gildedit.Controls.Add(Me.Label9)
        Me.gildedit.Location = New System.Drawing.Point(4, 26)
        Me.gildedit.Name = "gildedit"
        Me.gildedit.Padding = New System.Windows.Forms.Padding(3)
        Me.gildedit.Size = New System.Drawing.Size(656, 553)
        Me.gildedit.TabIndex = 1
        Me.gildedit.Text = "ギルドクエスト編集"
        '
        'slotb
        '
        Me.slotb.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.slotb.BackColor = System.Drawing.Color.Azure
        Me.slotb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.slotb.Font = New System.Drawing.Font("TGothic-GT01", 10!)
        Me.slotb.ForeColor = System.Drawing.Color.DarkBlue
        Me.slotb.FormattingEnabled = true
        Me.slotb.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.slotb.Location = New System.Drawing.Point(362, 350)
        Me.slotb.Name = "slotb"
        Me.slotb.Size = New System.Drawing.Size(48, 21)
        Me.slotb.TabIndex = 6
        Me.slotb.Text = "1"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label10.AutoSize = true
        Me.Label10.Location = New System.Drawing.Point(260, 352)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 16)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "リスト管理:"
        '
        'bakeedit
        '
        Me.bakeedit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.bakeedit.BackColor = System.Drawing.Color.FromArgb(CType(CType(210,Byte),Integer), CType(CType(240,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.bakeedit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bakeedit.Font = New System.Drawing.Font("TGothic-GT01", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.bakeedit.Location = New System.Drawing.Point(472, 350)
        Me.bakeedit.Name = "bakeedit"
        Me.bakeedit.Size = New System.Drawing.Size(50, 23)
        Me.bakeedit.TabIndex = 4
        Me.bakeedit.Text = "保存"
        Me.bakeedit.UseVisualStyleBackColor = false
        '
        'eatedit
        '
        Me.eatedit.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.eatedit.BackColor = System.Drawing.Color.FromArgb(CType(CType(210,Byte),Integer), CType(CType(240,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.eatedit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.eatedit.Font = New System.Drawing.Font("TGothic-GT01", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.eatedit.Location = New System.Drawing.Point(416, 350)
        Me.eatedit.Name = "eatedit"
        Me.eatedit.Size = New System.Drawing.Size(50, 23)
        Me.eatedit.TabIndex = 3
        Me.eatedit.Text = "読込"
        Me.eatedit.UseVisualStyleBackColor = false
        '
        'dfltb
        '
        Me.dfltb.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.dfltb.BackColor = System.Drawing.Color.FromArgb(CType(CType(210,Byte),Integer), CType(CType(240,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.dfltb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dfltb.Font = New System.Drawing.Font("TGothic-GT01", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.dfltb.Location = New System.Drawing.Point(125, 350)
        Me.dfltb.Name = "dfltb"
        Me.dfltb.Size = New System.Drawing.Size(89, 23)
        Me.dfltb.TabIndex = 2
        Me.dfltb.Text = "デフォルト"
        Me.dfltb.UseVisualStyleBackColor = false
        '
        'editlist
        '
        Me.editlist.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.editlist.BackColor = System.Drawing.Color.Azure
        Me.editlist.Font = New System.Drawing.Font("TGothic-GT01", 12!)
        Me.editlist.ForeColor = System.Drawing.Color.DarkBlue
        Me.editlist.Location = New System.Drawing.Point(83, 29)
        Me.editlist.Multiline = true
        Me.editlist.Name = "editlist"
        Me.editlist.Size = New System.Drawing.Size(492, 317)
        Me.editlist.TabIndex = 1
        Me.editlist.Text = resources.GetString("editlist.Text")
        Me.editlist.WordWrap = false
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label9.AutoSize = true
        Me.Label9.Font = New System.Drawing.Font("TGothic-GT01", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label9.Location = New System.Drawing.Point(80, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(495, 16)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "ギルドクエストリスト(クエスト/モンスター[改行]の様に記述)"
        '
        'dmedit
        '
        Me.dmedit.AutoScroll = true
        Me.dmedit.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.dmedit.Controls.Add(Me.datab)
        Me.dmedit.Controls.Add(Me.Label11)
        Me.dmedit.Controls.Add(Me.bakelist)
        Me.dmedit.Controls.Add(Me.eatlist)
        Me.dmedit.Controls.Add(Me.outmhb)
        Me.dmedit.Controls.Add(Me.inlist)
        Me.dmedit.Controls.Add(Me.Label12)
        Me.dmedit.Location = New System.Drawing.Point(4, 26)
        Me.dmedit.Name = "dmedit"
        Me.dmedit.Padding = New System.Windows.Forms.Padding(3)
        Me.dmedit.Size = New System.Drawing.Size(656, 553)
        Me.dmedit.TabIndex = 2
        Me.dmedit.Text = "縛り編集"
        '
        'datab
        '
        Me.datab.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.datab.BackColor = System.Drawing.Color.Azure
        Me.datab.Cursor = System.Windows.Forms.Cursors.Hand
        Me.datab.Font = New System.Drawing.Font("TGothic-GT01", 10!)
        Me.datab.ForeColor = System.Drawing.Color.DarkBlue
        Me.datab.FormattingEnabled = true
        Me.datab.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.datab.Location = New System.Drawing.Point(362, 350)
        Me.datab.Name = "datab"
        Me.datab.Size = New System.Drawing.Size(48, 21)
        Me.datab.TabIndex = 13
        Me.datab.Text = "1"
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label11.AutoSize = true
        Me.Label11.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label11.Location = New System.Drawing.Point(260, 352)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 16)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "リスト管理:"
        '
        'bakelist
        '
        Me.bakelist.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.bakelist.BackColor = System.Drawing.Color.FromArgb(CType(CType(210,Byte),Integer), CType(CType(240,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.bakelist.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bakelist.Font = New System.Drawing.Font("TGothic-GT01", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.bakelist.ForeColor = System.Drawing.Color.DarkBlue
        Me.bakelist.Location = New System.Drawing.Point(472, 350)
        Me.bakelist.Name = "bakelist"
        Me.bakelist.Size = New System.Drawing.Size(50, 23)
        Me.bakelist.TabIndex = 11
        Me.bakelist.Text = "保存"
        Me.bakelist.UseVisualStyleBackColor = false
        '
        'eatlist
        '
        Me.eatlist.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.eatlist.BackColor = System.Drawing.Color.FromArgb(CType(CType(210,Byte),Integer), CType(CType(240,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.eatlist.Cursor = System.Windows.Forms.Cursors.Hand
        Me.eatlist.Font = New System.Drawing.Font("TGothic-GT01", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.eatlist.ForeColor = System.Drawing.Color.DarkBlue
        Me.eatlist.Location = New System.Drawing.Point(416, 350)
        Me.eatlist.Name = "eatlist"
        Me.eatlist.Size = New System.Drawing.Size(50, 23)
        Me.eatlist.TabIndex = 10
        Me.eatlist.Text = "読込"
        Me.eatlist.UseVisualStyleBackColor = false
        '
        'outmhb
        '
        Me.outmhb.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.outmhb.BackColor = System.Drawing.Color.FromArgb(CType(CType(210,Byte),Integer), CType(CType(240,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.outmhb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.outmhb.Font = New System.Drawing.Font("TGothic-GT01", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.outmhb.ForeColor = System.Drawing.Color.DarkBlue
        Me.outmhb.Location = New System.Drawing.Point(125, 350)
        Me.outmhb.Name = "outmhb"
        Me.outmhb.Size = New System.Drawing.Size(89, 23)
        Me.outmhb.TabIndex = 9
        Me.outmhb.Text = "デフォルト"
        Me.outmhb.UseVisualStyleBackColor = false
        '
        'inlist
        '
        Me.inlist.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.inlist.BackColor = System.Drawing.Color.Azure
        Me.inlist.ForeColor = System.Drawing.Color.DarkBlue
        Me.inlist.Location = New System.Drawing.Point(83, 29)
        Me.inlist.Multiline = true
        Me.inlist.Name = "inlist"
        Me.inlist.Size = New System.Drawing.Size(492, 317)
        Me.inlist.TabIndex = 2
        Me.inlist.Text = resources.GetString("inlist.Text")
        Me.inlist.WordWrap = false
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label12.AutoSize = true
        Me.Label12.Font = New System.Drawing.Font("TGothic-GT01", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label12.Location = New System.Drawing.Point(217, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(213, 16)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "縛りリスト(改行で区切り)"
        '
        'twitab
        '
        Me.twitab.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.twitab.Controls.Add(Me.twitwd)
        Me.twitab.Location = New System.Drawing.Point(4, 26)
        Me.twitab.Name = "twitab"
        Me.twitab.Padding = New System.Windows.Forms.Padding(3)
        Me.twitab.Size = New System.Drawing.Size(656, 553)
        Me.twitab.TabIndex = 3
        Me.twitab.Text = "twitter投稿"
        '
        'twitwd
        '
        Me.twitwd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.twitwd.Location = New System.Drawing.Point(3, 3)
        Me.twitwd.MinimumSize = New System.Drawing.Size(20, 20)
        Me.twitwd.Name = "twitwd"
        Me.twitwd.Size = New System.Drawing.Size(650, 547)
        Me.twitwd.TabIndex = 0
        Me.twitwd.Url = New System.Uri("https://twitter.com/intent/tweet?text=", System.UriKind.Absolute)
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 16!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(664, 582)
        Me.Controls.Add(Me.lrettab)
        Me.Font = New System.Drawing.Font("TGothic-GT01", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ForeColor = System.Drawing.Color.DarkBlue
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Form1"
        Me.RightToLeftLayout = true
        Me.Text = "MH4ルーレット"
        Me.lrettab.ResumeLayout(false)
        Me.lretmain.ResumeLayout(false)
        Me.lretmain.PerformLayout
        Me.gildedit.ResumeLayout(false)
        Me.gildedit.PerformLayout
        Me.dmedit.ResumeLayout(false)
        Me.dmedit.PerformLayout
        Me.twitab.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents lrettab As TabControl
    Friend WithEvents lretmain As TabPage
    Friend WithEvents gildedit As TabPage
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents mnnf0 As TextBox
    Friend WithEvents mnnf3 As TextBox
    Friend WithEvents mnnf2 As TextBox
    Friend WithEvents mnnf1 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents sbr As CheckBox
    Friend WithEvents ninm As CheckBox
    Friend WithEvents buki As CheckBox
    Friend WithEvents send As CheckBox
    Friend WithEvents alldm As CheckBox
    Friend WithEvents dbldm As CheckBox
    Friend WithEvents clip As CheckBox
    Friend WithEvents all1 As CheckBox
    Friend WithEvents kaburi1 As CheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents hanidc As CheckBox
    Friend WithEvents hanigc As CheckBox
    Friend WithEvents hanihc As CheckBox
    Friend WithEvents hanikc As CheckBox
    Friend WithEvents hani3c As CheckBox
    Friend WithEvents hani2c As CheckBox
    Friend WithEvents hani1c As CheckBox
    Friend WithEvents Label8 As Label
    Friend WithEvents copypebox As TextBox
    Friend WithEvents lretbt As Button
    Friend WithEvents twitab As TabPage
    Friend WithEvents twitwd As WebBrowser
    Friend WithEvents Label9 As Label
    Friend WithEvents slotb As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents bakeedit As Button
    Friend WithEvents eatedit As Button
    Friend WithEvents dfltb As Button
    Friend WithEvents editlist As TextBox
    Friend WithEvents dmedit As TabPage
    Friend WithEvents datab As ComboBox
    Friend WithEvents Label11 As Label
    Friend WithEvents bakelist As Button
    Friend WithEvents eatlist As Button
    Friend WithEvents outmhb As Button
    Friend WithEvents inlist As TextBox
    Friend WithEvents Label12 As Label
End Class
