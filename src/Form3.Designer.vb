<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.tabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.btnColor10 = New System.Windows.Forms.Button
        Me.btnColor9 = New System.Windows.Forms.Button
        Me.btnColor8 = New System.Windows.Forms.Button
        Me.btnColor7 = New System.Windows.Forms.Button
        Me.btnColor6 = New System.Windows.Forms.Button
        Me.btnColor5 = New System.Windows.Forms.Button
        Me.btnColor4 = New System.Windows.Forms.Button
        Me.btnColor3 = New System.Windows.Forms.Button
        Me.btnColor2 = New System.Windows.Forms.Button
        Me.btnColor1 = New System.Windows.Forms.Button
        Me.txtColor_T10 = New System.Windows.Forms.TextBox
        Me.txtColor_T8 = New System.Windows.Forms.TextBox
        Me.txtColor_T6 = New System.Windows.Forms.TextBox
        Me.txtColor_C10 = New System.Windows.Forms.TextBox
        Me.txtColor_C8 = New System.Windows.Forms.TextBox
        Me.txtColor_C6 = New System.Windows.Forms.TextBox
        Me.txtColor_T4 = New System.Windows.Forms.TextBox
        Me.txtColor_C4 = New System.Windows.Forms.TextBox
        Me.txtColor_T9 = New System.Windows.Forms.TextBox
        Me.txtColor_T7 = New System.Windows.Forms.TextBox
        Me.txtColor_T5 = New System.Windows.Forms.TextBox
        Me.txtColor_T2 = New System.Windows.Forms.TextBox
        Me.txtColor_C9 = New System.Windows.Forms.TextBox
        Me.txtColor_C7 = New System.Windows.Forms.TextBox
        Me.txtColor_T3 = New System.Windows.Forms.TextBox
        Me.txtColor_C5 = New System.Windows.Forms.TextBox
        Me.txtColor_C2 = New System.Windows.Forms.TextBox
        Me.txtColor_C3 = New System.Windows.Forms.TextBox
        Me.txtColor_T1 = New System.Windows.Forms.TextBox
        Me.txtColor_C1 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.chkColorSetXml = New System.Windows.Forms.CheckBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label18 = New System.Windows.Forms.Label
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.TxtClickColor6 = New System.Windows.Forms.TextBox
        Me.TxtClickColor3 = New System.Windows.Forms.TextBox
        Me.TxtClickColor5 = New System.Windows.Forms.TextBox
        Me.TxtClickColor2 = New System.Windows.Forms.TextBox
        Me.btnClickColor6 = New System.Windows.Forms.Button
        Me.btnClickColor3 = New System.Windows.Forms.Button
        Me.TxtClickColor4 = New System.Windows.Forms.TextBox
        Me.btnClickColor5 = New System.Windows.Forms.Button
        Me.TxtClickColor1 = New System.Windows.Forms.TextBox
        Me.btnClickColor2 = New System.Windows.Forms.Button
        Me.btnClickColor4 = New System.Windows.Forms.Button
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.btnClickColor1 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.tabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabControl1
        '
        Me.tabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabControl1.Controls.Add(Me.TabPage1)
        Me.tabControl1.Controls.Add(Me.TabPage5)
        Me.tabControl1.Controls.Add(Me.TabPage4)
        Me.tabControl1.Controls.Add(Me.TabPage2)
        Me.tabControl1.Controls.Add(Me.TabPage3)
        Me.tabControl1.Controls.Add(Me.TabPage6)
        Me.tabControl1.Location = New System.Drawing.Point(12, 12)
        Me.tabControl1.Name = "tabControl1"
        Me.tabControl1.SelectedIndex = 0
        Me.tabControl1.Size = New System.Drawing.Size(505, 409)
        Me.tabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(497, 384)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "全般"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBox1)
        Me.GroupBox3.Controls.Add(Me.TextBox2)
        Me.GroupBox3.Controls.Add(Me.TextBox3)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.TextBox4)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.TextBox5)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(485, 109)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(31, 73)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(72, 19)
        Me.TextBox1.TabIndex = 1
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(109, 73)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(72, 19)
        Me.TextBox2.TabIndex = 2
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(187, 73)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(72, 19)
        Me.TextBox3.TabIndex = 3
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(29, 37)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(200, 12)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "※正答と解答　の正誤比較に使用します"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(265, 73)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(72, 19)
        Me.TextBox4.TabIndex = 4
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(5, 12)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(126, 12)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "多択式解答ボタンの設定"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(343, 73)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(72, 19)
        Me.TextBox5.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(341, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 12)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "ボタン５の設定"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "ボタン１の設定"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(263, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 12)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "ボタン４の設定"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(107, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "ボタン２の設定"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(185, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 12)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "ボタン３の設定"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.TextBox15)
        Me.GroupBox2.Controls.Add(Me.TextBox16)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 127)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(485, 101)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 15)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(53, 12)
        Me.Label23.TabIndex = 6
        Me.Label23.Text = "音源設定"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(30, 37)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(81, 12)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "正解した時の音"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(344, 65)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(46, 19)
        Me.Button4.TabIndex = 10
        Me.Button4.Text = "参照"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(30, 65)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(80, 12)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "間違った時の音"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(344, 37)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(46, 19)
        Me.Button3.TabIndex = 8
        Me.Button3.Text = "参照"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(110, 34)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(228, 19)
        Me.TextBox15.TabIndex = 7
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(110, 62)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(228, 19)
        Me.TextBox16.TabIndex = 9
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.TextBox17)
        Me.GroupBox1.Controls.Add(Me.TextBox18)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 234)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(485, 144)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(20, 59)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(87, 12)
        Me.Label32.TabIndex = 1
        Me.Label32.Text = "実行ファイル指定"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(22, 33)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(151, 16)
        Me.CheckBox1.TabIndex = 11
        Me.CheckBox1.Text = "問題表示時自動実行する"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(6, 15)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(267, 12)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "外部実行機能（問題のテキストを外部に渡したりします）"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(75, 80)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(29, 12)
        Me.Label31.TabIndex = 1
        Me.Label31.Text = "引数"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(108, 99)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(363, 24)
        Me.Label30.TabIndex = 1
        Me.Label30.Text = "引数に　%TEXT_FILE%　を使用すると、現在表示されている問題のテキストを" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "出力したファイルに置き換わります"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(110, 52)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(238, 19)
        Me.TextBox17.TabIndex = 12
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(110, 77)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(238, 19)
        Me.TextBox18.TabIndex = 13
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox5)
        Me.TabPage5.Controls.Add(Me.GroupBox4)
        Me.TabPage5.Location = New System.Drawing.Point(4, 21)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(497, 384)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "全般２"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TextBox19)
        Me.GroupBox5.Controls.Add(Me.Label34)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 210)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(485, 168)
        Me.GroupBox5.TabIndex = 9
        Me.GroupBox5.TabStop = False
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(21, 30)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(407, 19)
        Me.TextBox19.TabIndex = 8
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(6, 15)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(154, 12)
        Me.Label34.TabIndex = 7
        Me.Label34.Text = "検索時に使用するサイトの設定"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Controls.Add(Me.CheckBox2)
        Me.GroupBox4.Controls.Add(Me.CheckBox3)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(485, 198)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(6, 15)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(422, 120)
        Me.Label33.TabIndex = 7
        Me.Label33.Text = resources.GetString("Label33.Text")
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(21, 138)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(141, 16)
        Me.CheckBox2.TabIndex = 0
        Me.CheckBox2.Text = "項目１を分類に使用する"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(21, 160)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(209, 16)
        Me.CheckBox3.TabIndex = 0
        Me.CheckBox3.Text = "項目２を分類に使用する　（既定：オン）"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.btnColor10)
        Me.TabPage4.Controls.Add(Me.btnColor9)
        Me.TabPage4.Controls.Add(Me.btnColor8)
        Me.TabPage4.Controls.Add(Me.btnColor7)
        Me.TabPage4.Controls.Add(Me.btnColor6)
        Me.TabPage4.Controls.Add(Me.btnColor5)
        Me.TabPage4.Controls.Add(Me.btnColor4)
        Me.TabPage4.Controls.Add(Me.btnColor3)
        Me.TabPage4.Controls.Add(Me.btnColor2)
        Me.TabPage4.Controls.Add(Me.btnColor1)
        Me.TabPage4.Controls.Add(Me.txtColor_T10)
        Me.TabPage4.Controls.Add(Me.txtColor_T8)
        Me.TabPage4.Controls.Add(Me.txtColor_T6)
        Me.TabPage4.Controls.Add(Me.txtColor_C10)
        Me.TabPage4.Controls.Add(Me.txtColor_C8)
        Me.TabPage4.Controls.Add(Me.txtColor_C6)
        Me.TabPage4.Controls.Add(Me.txtColor_T4)
        Me.TabPage4.Controls.Add(Me.txtColor_C4)
        Me.TabPage4.Controls.Add(Me.txtColor_T9)
        Me.TabPage4.Controls.Add(Me.txtColor_T7)
        Me.TabPage4.Controls.Add(Me.txtColor_T5)
        Me.TabPage4.Controls.Add(Me.txtColor_T2)
        Me.TabPage4.Controls.Add(Me.txtColor_C9)
        Me.TabPage4.Controls.Add(Me.txtColor_C7)
        Me.TabPage4.Controls.Add(Me.txtColor_T3)
        Me.TabPage4.Controls.Add(Me.txtColor_C5)
        Me.TabPage4.Controls.Add(Me.txtColor_C2)
        Me.TabPage4.Controls.Add(Me.txtColor_C3)
        Me.TabPage4.Controls.Add(Me.txtColor_T1)
        Me.TabPage4.Controls.Add(Me.txtColor_C1)
        Me.TabPage4.Controls.Add(Me.Label28)
        Me.TabPage4.Controls.Add(Me.Label27)
        Me.TabPage4.Controls.Add(Me.Label26)
        Me.TabPage4.Controls.Add(Me.Label25)
        Me.TabPage4.Controls.Add(Me.chkColorSetXml)
        Me.TabPage4.Location = New System.Drawing.Point(4, 21)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(497, 384)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "色"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'btnColor10
        '
        Me.btnColor10.Location = New System.Drawing.Point(123, 311)
        Me.btnColor10.Name = "btnColor10"
        Me.btnColor10.Size = New System.Drawing.Size(22, 19)
        Me.btnColor10.TabIndex = 30
        Me.btnColor10.Text = "..."
        Me.btnColor10.UseVisualStyleBackColor = True
        '
        'btnColor9
        '
        Me.btnColor9.Location = New System.Drawing.Point(123, 286)
        Me.btnColor9.Name = "btnColor9"
        Me.btnColor9.Size = New System.Drawing.Size(22, 19)
        Me.btnColor9.TabIndex = 27
        Me.btnColor9.Text = "..."
        Me.btnColor9.UseVisualStyleBackColor = True
        '
        'btnColor8
        '
        Me.btnColor8.Location = New System.Drawing.Point(123, 261)
        Me.btnColor8.Name = "btnColor8"
        Me.btnColor8.Size = New System.Drawing.Size(22, 19)
        Me.btnColor8.TabIndex = 24
        Me.btnColor8.Text = "..."
        Me.btnColor8.UseVisualStyleBackColor = True
        '
        'btnColor7
        '
        Me.btnColor7.Location = New System.Drawing.Point(123, 236)
        Me.btnColor7.Name = "btnColor7"
        Me.btnColor7.Size = New System.Drawing.Size(22, 19)
        Me.btnColor7.TabIndex = 21
        Me.btnColor7.Text = "..."
        Me.btnColor7.UseVisualStyleBackColor = True
        '
        'btnColor6
        '
        Me.btnColor6.Location = New System.Drawing.Point(123, 211)
        Me.btnColor6.Name = "btnColor6"
        Me.btnColor6.Size = New System.Drawing.Size(22, 19)
        Me.btnColor6.TabIndex = 18
        Me.btnColor6.Text = "..."
        Me.btnColor6.UseVisualStyleBackColor = True
        '
        'btnColor5
        '
        Me.btnColor5.Location = New System.Drawing.Point(123, 186)
        Me.btnColor5.Name = "btnColor5"
        Me.btnColor5.Size = New System.Drawing.Size(22, 19)
        Me.btnColor5.TabIndex = 15
        Me.btnColor5.Text = "..."
        Me.btnColor5.UseVisualStyleBackColor = True
        '
        'btnColor4
        '
        Me.btnColor4.Location = New System.Drawing.Point(123, 161)
        Me.btnColor4.Name = "btnColor4"
        Me.btnColor4.Size = New System.Drawing.Size(22, 19)
        Me.btnColor4.TabIndex = 12
        Me.btnColor4.Text = "..."
        Me.btnColor4.UseVisualStyleBackColor = True
        '
        'btnColor3
        '
        Me.btnColor3.Location = New System.Drawing.Point(123, 136)
        Me.btnColor3.Name = "btnColor3"
        Me.btnColor3.Size = New System.Drawing.Size(22, 19)
        Me.btnColor3.TabIndex = 9
        Me.btnColor3.Text = "..."
        Me.btnColor3.UseVisualStyleBackColor = True
        '
        'btnColor2
        '
        Me.btnColor2.Location = New System.Drawing.Point(123, 111)
        Me.btnColor2.Name = "btnColor2"
        Me.btnColor2.Size = New System.Drawing.Size(22, 19)
        Me.btnColor2.TabIndex = 6
        Me.btnColor2.Text = "..."
        Me.btnColor2.UseVisualStyleBackColor = True
        '
        'btnColor1
        '
        Me.btnColor1.Location = New System.Drawing.Point(123, 86)
        Me.btnColor1.Name = "btnColor1"
        Me.btnColor1.Size = New System.Drawing.Size(22, 19)
        Me.btnColor1.TabIndex = 3
        Me.btnColor1.Text = "..."
        Me.btnColor1.UseVisualStyleBackColor = True
        '
        'txtColor_T10
        '
        Me.txtColor_T10.Location = New System.Drawing.Point(147, 311)
        Me.txtColor_T10.Name = "txtColor_T10"
        Me.txtColor_T10.Size = New System.Drawing.Size(216, 19)
        Me.txtColor_T10.TabIndex = 31
        '
        'txtColor_T8
        '
        Me.txtColor_T8.Location = New System.Drawing.Point(147, 261)
        Me.txtColor_T8.Name = "txtColor_T8"
        Me.txtColor_T8.Size = New System.Drawing.Size(216, 19)
        Me.txtColor_T8.TabIndex = 25
        '
        'txtColor_T6
        '
        Me.txtColor_T6.Location = New System.Drawing.Point(147, 211)
        Me.txtColor_T6.Name = "txtColor_T6"
        Me.txtColor_T6.Size = New System.Drawing.Size(216, 19)
        Me.txtColor_T6.TabIndex = 19
        '
        'txtColor_C10
        '
        Me.txtColor_C10.Location = New System.Drawing.Point(21, 311)
        Me.txtColor_C10.Name = "txtColor_C10"
        Me.txtColor_C10.Size = New System.Drawing.Size(100, 19)
        Me.txtColor_C10.TabIndex = 29
        '
        'txtColor_C8
        '
        Me.txtColor_C8.Location = New System.Drawing.Point(21, 261)
        Me.txtColor_C8.Name = "txtColor_C8"
        Me.txtColor_C8.Size = New System.Drawing.Size(100, 19)
        Me.txtColor_C8.TabIndex = 23
        '
        'txtColor_C6
        '
        Me.txtColor_C6.Location = New System.Drawing.Point(21, 211)
        Me.txtColor_C6.Name = "txtColor_C6"
        Me.txtColor_C6.Size = New System.Drawing.Size(100, 19)
        Me.txtColor_C6.TabIndex = 17
        '
        'txtColor_T4
        '
        Me.txtColor_T4.Location = New System.Drawing.Point(147, 161)
        Me.txtColor_T4.Name = "txtColor_T4"
        Me.txtColor_T4.Size = New System.Drawing.Size(216, 19)
        Me.txtColor_T4.TabIndex = 13
        '
        'txtColor_C4
        '
        Me.txtColor_C4.Location = New System.Drawing.Point(21, 161)
        Me.txtColor_C4.Name = "txtColor_C4"
        Me.txtColor_C4.Size = New System.Drawing.Size(100, 19)
        Me.txtColor_C4.TabIndex = 11
        '
        'txtColor_T9
        '
        Me.txtColor_T9.Location = New System.Drawing.Point(147, 286)
        Me.txtColor_T9.Name = "txtColor_T9"
        Me.txtColor_T9.Size = New System.Drawing.Size(216, 19)
        Me.txtColor_T9.TabIndex = 28
        '
        'txtColor_T7
        '
        Me.txtColor_T7.Location = New System.Drawing.Point(147, 236)
        Me.txtColor_T7.Name = "txtColor_T7"
        Me.txtColor_T7.Size = New System.Drawing.Size(216, 19)
        Me.txtColor_T7.TabIndex = 22
        '
        'txtColor_T5
        '
        Me.txtColor_T5.Location = New System.Drawing.Point(147, 186)
        Me.txtColor_T5.Name = "txtColor_T5"
        Me.txtColor_T5.Size = New System.Drawing.Size(216, 19)
        Me.txtColor_T5.TabIndex = 16
        '
        'txtColor_T2
        '
        Me.txtColor_T2.Location = New System.Drawing.Point(147, 111)
        Me.txtColor_T2.Name = "txtColor_T2"
        Me.txtColor_T2.Size = New System.Drawing.Size(216, 19)
        Me.txtColor_T2.TabIndex = 7
        '
        'txtColor_C9
        '
        Me.txtColor_C9.Location = New System.Drawing.Point(21, 286)
        Me.txtColor_C9.Name = "txtColor_C9"
        Me.txtColor_C9.Size = New System.Drawing.Size(100, 19)
        Me.txtColor_C9.TabIndex = 26
        '
        'txtColor_C7
        '
        Me.txtColor_C7.Location = New System.Drawing.Point(21, 236)
        Me.txtColor_C7.Name = "txtColor_C7"
        Me.txtColor_C7.Size = New System.Drawing.Size(100, 19)
        Me.txtColor_C7.TabIndex = 20
        '
        'txtColor_T3
        '
        Me.txtColor_T3.Location = New System.Drawing.Point(147, 136)
        Me.txtColor_T3.Name = "txtColor_T3"
        Me.txtColor_T3.Size = New System.Drawing.Size(216, 19)
        Me.txtColor_T3.TabIndex = 10
        '
        'txtColor_C5
        '
        Me.txtColor_C5.Location = New System.Drawing.Point(21, 186)
        Me.txtColor_C5.Name = "txtColor_C5"
        Me.txtColor_C5.Size = New System.Drawing.Size(100, 19)
        Me.txtColor_C5.TabIndex = 14
        '
        'txtColor_C2
        '
        Me.txtColor_C2.Location = New System.Drawing.Point(21, 111)
        Me.txtColor_C2.Name = "txtColor_C2"
        Me.txtColor_C2.Size = New System.Drawing.Size(100, 19)
        Me.txtColor_C2.TabIndex = 5
        '
        'txtColor_C3
        '
        Me.txtColor_C3.Location = New System.Drawing.Point(21, 136)
        Me.txtColor_C3.Name = "txtColor_C3"
        Me.txtColor_C3.Size = New System.Drawing.Size(100, 19)
        Me.txtColor_C3.TabIndex = 8
        '
        'txtColor_T1
        '
        Me.txtColor_T1.Location = New System.Drawing.Point(147, 86)
        Me.txtColor_T1.Name = "txtColor_T1"
        Me.txtColor_T1.Size = New System.Drawing.Size(216, 19)
        Me.txtColor_T1.TabIndex = 4
        '
        'txtColor_C1
        '
        Me.txtColor_C1.Location = New System.Drawing.Point(21, 86)
        Me.txtColor_C1.Name = "txtColor_C1"
        Me.txtColor_C1.Size = New System.Drawing.Size(100, 19)
        Me.txtColor_C1.TabIndex = 2
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(145, 71)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(65, 12)
        Me.Label28.TabIndex = 1
        Me.Label28.Text = "対象テキスト"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(19, 71)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(17, 12)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "色"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(10, 30)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(345, 12)
        Me.Label26.TabIndex = 1
        Me.Label26.Text = "　問題に色設定を反映させたくない場合、以下のチェックを外してください。"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 13)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(347, 12)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "※個別に文字色を設定している場合、以下の設定色で上書きされます。"
        '
        'chkColorSetXml
        '
        Me.chkColorSetXml.AutoSize = True
        Me.chkColorSetXml.Location = New System.Drawing.Point(8, 49)
        Me.chkColorSetXml.Name = "chkColorSetXml"
        Me.chkColorSetXml.Size = New System.Drawing.Size(204, 16)
        Me.chkColorSetXml.TabIndex = 1
        Me.chkColorSetXml.Text = "問題の文字色設定の機能を使用する"
        Me.chkColorSetXml.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.TextBox10)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.TextBox9)
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.TabPage2.Controls.Add(Me.TextBox20)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.TextBox8)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.TextBox7)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.TextBox6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(497, 384)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "定型分設定"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 173)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(366, 12)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "3.　切分け後の割当て番号設定　（例：　\0 ⇒ 0　、　\1 ⇒ 1　：半角数字）"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(220, 194)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 12)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "正解解答"
        '
        'TextBox10
        '
        Me.TextBox10.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox10.Location = New System.Drawing.Point(222, 209)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(50, 19)
        Me.TextBox10.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(162, 194)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "問題"
        '
        'TextBox9
        '
        Me.TextBox9.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox9.Location = New System.Drawing.Point(164, 209)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(50, 19)
        Me.TextBox9.TabIndex = 7
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(25, 194)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(35, 12)
        Me.Label35.TabIndex = 4
        Me.Label35.Text = "分類1"
        '
        'TextBox20
        '
        Me.TextBox20.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox20.Location = New System.Drawing.Point(27, 209)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(50, 19)
        Me.TextBox20.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(83, 194)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 12)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "ヘッダ（分類2）"
        '
        'TextBox8
        '
        Me.TextBox8.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox8.Location = New System.Drawing.Point(85, 209)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(50, 19)
        Me.TextBox8.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 127)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(391, 12)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "2.　各個別の問題 ⇒ 問題ヘッダ、問題、正解解答、に切分ける正規表現の設定"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(27, 142)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(422, 19)
        Me.TextBox7.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(16, 47)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(183, 12)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "定型分ファイル選択時の 設定の変更"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 23)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(233, 12)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "※よく分からない人は設定を変更しないでください"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(373, 12)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "1.　ファイル内の定型文章 ⇒ 各個別の問題単位に切分ける正規表現の設定"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(27, 89)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(422, 19)
        Me.TextBox6.TabIndex = 2
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.TextBox14)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.TextBox11)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.TextBox12)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.TextBox13)
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(497, 384)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "ＣＳＶ"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(42, 80)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(61, 12)
        Me.Label18.TabIndex = 17
        Me.Label18.Text = "問題分類１"
        '
        'TextBox14
        '
        Me.TextBox14.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox14.Location = New System.Drawing.Point(44, 95)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(50, 19)
        Me.TextBox14.TabIndex = 10
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(22, 37)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(261, 24)
        Me.Label19.TabIndex = 16
        Me.Label19.Text = "・各項目に設定するCSVの項目番号を入力して下さい" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　（CSVは、行頭の項目を 0 からとして、数えてます）"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 13)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(217, 12)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "CSVファイル選択時の 項目割当て番号設定"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(232, 80)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 12)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "正解解答"
        '
        'TextBox11
        '
        Me.TextBox11.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox11.Location = New System.Drawing.Point(234, 95)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(50, 19)
        Me.TextBox11.TabIndex = 15
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(174, 80)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 12)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "問題"
        '
        'TextBox12
        '
        Me.TextBox12.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox12.Location = New System.Drawing.Point(176, 95)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(50, 19)
        Me.TextBox12.TabIndex = 13
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(107, 80)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(61, 12)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "問題分類２"
        '
        'TextBox13
        '
        Me.TextBox13.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox13.Location = New System.Drawing.Point(109, 95)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(50, 19)
        Me.TextBox13.TabIndex = 11
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.TxtClickColor6)
        Me.TabPage6.Controls.Add(Me.TxtClickColor3)
        Me.TabPage6.Controls.Add(Me.TxtClickColor5)
        Me.TabPage6.Controls.Add(Me.TxtClickColor2)
        Me.TabPage6.Controls.Add(Me.btnClickColor6)
        Me.TabPage6.Controls.Add(Me.btnClickColor3)
        Me.TabPage6.Controls.Add(Me.TxtClickColor4)
        Me.TabPage6.Controls.Add(Me.btnClickColor5)
        Me.TabPage6.Controls.Add(Me.TxtClickColor1)
        Me.TabPage6.Controls.Add(Me.btnClickColor2)
        Me.TabPage6.Controls.Add(Me.btnClickColor4)
        Me.TabPage6.Controls.Add(Me.Label36)
        Me.TabPage6.Controls.Add(Me.Label37)
        Me.TabPage6.Controls.Add(Me.btnClickColor1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 21)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(497, 384)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "右クリック"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TxtClickColor6
        '
        Me.TxtClickColor6.Location = New System.Drawing.Point(36, 235)
        Me.TxtClickColor6.Name = "TxtClickColor6"
        Me.TxtClickColor6.Size = New System.Drawing.Size(100, 19)
        Me.TxtClickColor6.TabIndex = 11
        '
        'TxtClickColor3
        '
        Me.TxtClickColor3.Location = New System.Drawing.Point(36, 100)
        Me.TxtClickColor3.Name = "TxtClickColor3"
        Me.TxtClickColor3.Size = New System.Drawing.Size(100, 19)
        Me.TxtClickColor3.TabIndex = 5
        '
        'TxtClickColor5
        '
        Me.TxtClickColor5.Location = New System.Drawing.Point(36, 210)
        Me.TxtClickColor5.Name = "TxtClickColor5"
        Me.TxtClickColor5.Size = New System.Drawing.Size(100, 19)
        Me.TxtClickColor5.TabIndex = 9
        '
        'TxtClickColor2
        '
        Me.TxtClickColor2.Location = New System.Drawing.Point(36, 75)
        Me.TxtClickColor2.Name = "TxtClickColor2"
        Me.TxtClickColor2.Size = New System.Drawing.Size(100, 19)
        Me.TxtClickColor2.TabIndex = 3
        '
        'btnClickColor6
        '
        Me.btnClickColor6.Location = New System.Drawing.Point(142, 235)
        Me.btnClickColor6.Name = "btnClickColor6"
        Me.btnClickColor6.Size = New System.Drawing.Size(23, 19)
        Me.btnClickColor6.TabIndex = 12
        Me.btnClickColor6.Text = "..."
        Me.btnClickColor6.UseVisualStyleBackColor = True
        '
        'btnClickColor3
        '
        Me.btnClickColor3.Location = New System.Drawing.Point(142, 100)
        Me.btnClickColor3.Name = "btnClickColor3"
        Me.btnClickColor3.Size = New System.Drawing.Size(23, 19)
        Me.btnClickColor3.TabIndex = 6
        Me.btnClickColor3.Text = "..."
        Me.btnClickColor3.UseVisualStyleBackColor = True
        '
        'TxtClickColor4
        '
        Me.TxtClickColor4.Location = New System.Drawing.Point(36, 185)
        Me.TxtClickColor4.Name = "TxtClickColor4"
        Me.TxtClickColor4.Size = New System.Drawing.Size(100, 19)
        Me.TxtClickColor4.TabIndex = 7
        '
        'btnClickColor5
        '
        Me.btnClickColor5.Location = New System.Drawing.Point(142, 210)
        Me.btnClickColor5.Name = "btnClickColor5"
        Me.btnClickColor5.Size = New System.Drawing.Size(23, 19)
        Me.btnClickColor5.TabIndex = 10
        Me.btnClickColor5.Text = "..."
        Me.btnClickColor5.UseVisualStyleBackColor = True
        '
        'TxtClickColor1
        '
        Me.TxtClickColor1.Location = New System.Drawing.Point(36, 50)
        Me.TxtClickColor1.Name = "TxtClickColor1"
        Me.TxtClickColor1.Size = New System.Drawing.Size(100, 19)
        Me.TxtClickColor1.TabIndex = 1
        '
        'btnClickColor2
        '
        Me.btnClickColor2.Location = New System.Drawing.Point(142, 75)
        Me.btnClickColor2.Name = "btnClickColor2"
        Me.btnClickColor2.Size = New System.Drawing.Size(23, 19)
        Me.btnClickColor2.TabIndex = 4
        Me.btnClickColor2.Text = "..."
        Me.btnClickColor2.UseVisualStyleBackColor = True
        '
        'btnClickColor4
        '
        Me.btnClickColor4.Location = New System.Drawing.Point(142, 185)
        Me.btnClickColor4.Name = "btnClickColor4"
        Me.btnClickColor4.Size = New System.Drawing.Size(23, 19)
        Me.btnClickColor4.TabIndex = 8
        Me.btnClickColor4.Text = "..."
        Me.btnClickColor4.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(6, 158)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(230, 12)
        Me.Label36.TabIndex = 1
        Me.Label36.Text = "編集時の背景色着色ショートカットを設定します"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(6, 16)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(194, 12)
        Me.Label37.TabIndex = 1
        Me.Label37.Text = "編集時の着色ショートカットを設定します"
        '
        'btnClickColor1
        '
        Me.btnClickColor1.Location = New System.Drawing.Point(142, 50)
        Me.btnClickColor1.Name = "btnClickColor1"
        Me.btnClickColor1.Size = New System.Drawing.Size(23, 19)
        Me.btnClickColor1.TabIndex = 2
        Me.btnClickColor1.Text = "..."
        Me.btnClickColor1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(357, 427)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 98
        Me.Button1.Text = "保存"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(438, 427)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 99
        Me.Button2.Text = "キャンセル"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(529, 462)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.tabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form3"
        Me.ShowInTaskbar = False
        Me.Text = "オプション"
        Me.tabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents txtColor_C1 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents chkColorSetXml As System.Windows.Forms.CheckBox
    Friend WithEvents txtColor_T1 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_T10 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_T8 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_T6 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_C10 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_C8 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_C6 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_T4 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_C4 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_T9 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_T7 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_T5 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_T2 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_C9 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_C7 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_T3 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_C5 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_C2 As System.Windows.Forms.TextBox
    Friend WithEvents txtColor_C3 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents btnColor10 As System.Windows.Forms.Button
    Friend WithEvents btnColor9 As System.Windows.Forms.Button
    Friend WithEvents btnColor8 As System.Windows.Forms.Button
    Friend WithEvents btnColor7 As System.Windows.Forms.Button
    Friend WithEvents btnColor6 As System.Windows.Forms.Button
    Friend WithEvents btnColor5 As System.Windows.Forms.Button
    Friend WithEvents btnColor4 As System.Windows.Forms.Button
    Friend WithEvents btnColor3 As System.Windows.Forms.Button
    Friend WithEvents btnColor2 As System.Windows.Forms.Button
    Friend WithEvents btnColor1 As System.Windows.Forms.Button
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TxtClickColor6 As System.Windows.Forms.TextBox
    Friend WithEvents TxtClickColor3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtClickColor5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtClickColor2 As System.Windows.Forms.TextBox
    Friend WithEvents btnClickColor6 As System.Windows.Forms.Button
    Friend WithEvents btnClickColor3 As System.Windows.Forms.Button
    Friend WithEvents TxtClickColor4 As System.Windows.Forms.TextBox
    Friend WithEvents btnClickColor5 As System.Windows.Forms.Button
    Friend WithEvents TxtClickColor1 As System.Windows.Forms.TextBox
    Friend WithEvents btnClickColor2 As System.Windows.Forms.Button
    Friend WithEvents btnClickColor4 As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents btnClickColor1 As System.Windows.Forms.Button
End Class
