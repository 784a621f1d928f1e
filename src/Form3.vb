''' <summary>
''' A settings dialog that mirrors an INI file's Default, TXT, CSV, MouseClick and COLOR sections
''' into its controls and writes them back. On load, each *SetGet routine reads its section through
''' comCls1.GetIni at comCls1.pstrIniFilePath. Save runs the matching *SetPut routines, then calls
''' Form1.iniSaiSetting and Form1.SetColorShortCut, then hides the dialog. Cancel hides the dialog
''' and reruns the load routine, so unsaved edits are replaced by the file's values. A user close
''' becomes a hide, so one instance and its controls persist between showings; colour boxes are
''' filled from a colour picker and sound paths from a file picker.
''' </summary>
Public Class Form3
    '//////////////////////////////////
    ''' <summary>フォームクローズ処理</summary>
    Private Sub Form3_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only closes started by the user are intercepted; other close reasons, such as
        ' application exit, fall through and let the form close normally.
        If e.CloseReason = CloseReason.UserClosing Then
            ' Cancelling the close and hiding instead keeps this instance alive, so the next Show
            ' reuses it with its current control values rather than building a new form.
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    '//////////////////////////////////
    ''' <summary>キャンセルクリック処理</summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' A hidden form does not raise Load again when it is shown, so this explicit reload is
        ' what throws away the user's unsaved edits and restores the INI values.
        Me.Hide()
        Call Form3_Load(Nothing, Nothing)
    End Sub

    '//////////////////////////////////
    ''' <summary>フォームロード処理</summary>
    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 状態の復元
        Call zenpanSetGet()
        ' Each routine fills its own set of controls from its own keys, so the loads do not depend
        ' on one another's order.
        Call txtSetGet()
        Call csvSetGet()
        Call colorSetGet()
        Call ClickSetGet()
    End Sub

    '//////////////////////////////////
    ''' <summary>保存クリック処理</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' 状態の保存
        Call zenpanSetPut()
        Call txtSetPut()
        Call csvSetPut()
        Call colorSetPut()
        Call ClickSetPut()
        ' 初期設定
        Call Form1.iniSaiSetting()
        Call Form1.SetColorShortCut()
        ' 非表示
        Me.Hide()
    End Sub

    '//////////////////////////////////
    ''' <summary>全般状態読込処理</summary>
    Private Sub zenpanSetGet()
        '①
        TextBox1.Text = comCls1.GetIni("Default", "Button1Text", "1", comCls1.pstrIniFilePath)
        ' Each button text key gets a different third argument, "1" to "5", while most other reads
        ' in this file pass "" there.
        TextBox2.Text = comCls1.GetIni("Default", "Button2Text", "2", comCls1.pstrIniFilePath)
        TextBox3.Text = comCls1.GetIni("Default", "Button3Text", "3", comCls1.pstrIniFilePath)
        TextBox4.Text = comCls1.GetIni("Default", "Button4Text", "4", comCls1.pstrIniFilePath)
        TextBox5.Text = comCls1.GetIni("Default", "Button5Text", "5", comCls1.pstrIniFilePath)

        '②
        TextBox15.Text = comCls1.GetIni("Default", "WavMaru", "", comCls1.pstrIniFilePath)
        TextBox16.Text = comCls1.GetIni("Default", "WavBatu", "", comCls1.pstrIniFilePath)

        '③
        ' 現在実行している問題を表示時にかってに実行する  0:off 1:on
        Dim wkAutoFlg As String
        ' wkAutoFlg is a String but is matched against the number 1 below, so the comparison is
        ' numeric: "1" ticks the box and other numeric text such as "0" clears it.
        wkAutoFlg = comCls1.GetIni("Default", "Gaibu_AutoFlag", 0, comCls1.pstrIniFilePath)
        Select Case wkAutoFlg
            Case 1
                CheckBox1.Checked = True                            '値：１有効である
            Case Else
                CheckBox1.Checked = False       '値：０その他はすべて無効
        End Select
        TextBox17.Text = comCls1.GetIni("Default", "Gaibu", "", comCls1.pstrIniFilePath)
        TextBox18.Text = comCls1.GetIni("Default", "Gaibu_1", "", comCls1.pstrIniFilePath)

        ' Both boxes are cleared first because Case Else sets neither. A value of 0 therefore
        ' leaves both unticked, and a Cancel reload cannot keep a stale tick from before.
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        Dim wkCheck2 As String
        ' Decodes the inverse of zenpanSetPut's four-way branch: 0 means neither box, 1 CheckBox2
        ' only, 2 both, 3 CheckBox3 only. For example, ticking only CheckBox3 saves 3, and
        ' reloading 3 ticks only CheckBox3.
        wkCheck2 = comCls1.GetIni("Default", "BunruiCheck", 0, comCls1.pstrIniFilePath)
        Select Case wkCheck2
            Case 1
                CheckBox2.Checked = True                            '値：１項目１を無効にする
            Case 2
                CheckBox2.Checked = True
                CheckBox3.Checked = True                            '値：２すべて無効
            Case 3
                CheckBox3.Checked = True                            '値：３項目２を無効にする
            Case Else
                '値：０すべて有効にする
        End Select
        TextBox19.Text = comCls1.GetIni("Default", "SearchEngine", "", comCls1.pstrIniFilePath)
    End Sub

    '//////////////////////////////////
    ''' <summary>全般状態保存処理</summary>
    Private Sub zenpanSetPut()
        '①
        comCls1.PutIni("Default", "Button1Text", TextBox1.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("Default", "Button2Text", TextBox2.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("Default", "Button3Text", TextBox3.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("Default", "Button4Text", TextBox4.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("Default", "Button5Text", TextBox5.Text, comCls1.pstrIniFilePath)

        '②
        comCls1.PutIni("Default", "WavMaru", TextBox15.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("Default", "WavBatu", TextBox16.Text, comCls1.pstrIniFilePath)

        '③
        If CheckBox1.Checked Then
            ' Stored as 1 or 0; zenpanSetGet ticks the box for 1 and for nothing else.
            comCls1.PutIni("Default", "Gaibu_AutoFlag", 1, comCls1.pstrIniFilePath)
        Else
            comCls1.PutIni("Default", "Gaibu_AutoFlag", 0, comCls1.pstrIniFilePath)
        End If
        comCls1.PutIni("Default", "Gaibu", TextBox17.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("Default", "Gaibu_1", TextBox18.Text, comCls1.pstrIniFilePath)

        ' The both-ticked test must come first; otherwise state 2 would be caught by the next
        ' branch and saved as 1.
        If CheckBox2.Checked AndAlso CheckBox3.Checked Then
            comCls1.PutIni("Default", "BunruiCheck", 2, comCls1.pstrIniFilePath)
        ElseIf CheckBox2.Checked Then
            comCls1.PutIni("Default", "BunruiCheck", 1, comCls1.pstrIniFilePath)
        ElseIf CheckBox3.Checked Then
            comCls1.PutIni("Default", "BunruiCheck", 3, comCls1.pstrIniFilePath)
        Else
            ' Neither box ticked is saved as 0, which the loader's Case Else maps back to both
            ' unticked.
            comCls1.PutIni("Default", "BunruiCheck", 0, comCls1.pstrIniFilePath)
        End If

        comCls1.PutIni("Default", "SearchEngine", TextBox19.Text, comCls1.pstrIniFilePath)
    End Sub

    '//////////////////////////////////
    ''' <summary>ＴＸＴ定型分設定読込処理</summary>
    Private Sub txtSetGet()
        ' TXT関連
        TextBox6.Text = comCls1.GetIni("TXT", "TXT_TargetSep1", "", comCls1.pstrIniFilePath)
        TextBox7.Text = comCls1.GetIni("TXT", "TXT_TargetSep2", "", comCls1.pstrIniFilePath)
        TextBox20.Text = comCls1.GetIni("TXT", "TXT_TargetSep2_Hd1", "", comCls1.pstrIniFilePath)
        ' Unlike the separator keys, these three reads pass the numbers 1, 2 and 4 as the third
        ' argument. The boxes hold them as plain text, and txtSetPut writes back whatever text is
        ' there with no numeric check.
        TextBox8.Text = comCls1.GetIni("TXT", "TXT_TargetSep2_Que", 1, comCls1.pstrIniFilePath)
        TextBox9.Text = comCls1.GetIni("TXT", "TXT_TargetSep2_Ans", 2, comCls1.pstrIniFilePath)
        TextBox10.Text = comCls1.GetIni("TXT", "TXT_TargetSep2_Sei", 4, comCls1.pstrIniFilePath)
    End Sub

    '//////////////////////////////////
    ''' <summary>ＴＸＴ定型分設定保存処理</summary>
    Private Sub txtSetPut()
        ' Written back verbatim, including empty text, to the same TXT keys that txtSetGet reads.
        comCls1.PutIni("TXT", "TXT_TargetSep1", TextBox6.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("TXT", "TXT_TargetSep2", TextBox7.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("TXT", "TXT_TargetSep2_Hd1", TextBox20.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("TXT", "TXT_TargetSep2_Que", TextBox8.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("TXT", "TXT_TargetSep2_Ans", TextBox9.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("TXT", "TXT_TargetSep2_Sei", TextBox10.Text, comCls1.pstrIniFilePath)
    End Sub
    '//////////////////////////////////
    ''' <summary>ＣＳＶ設定読込処理</summary>
    Private Sub csvSetGet()
        ' ------ CSV関連
        TextBox11.Text = comCls1.GetIni("CSV", "Seikai_", "", comCls1.pstrIniFilePath)
        ' The CSV keys pair with text boxes in the same order in csvSetGet and csvSetPut:
        ' TextBox11 Seikai_, TextBox12 Mondai_, TextBox13 BunruiB, TextBox14 BunruiA.
        TextBox12.Text = comCls1.GetIni("CSV", "Mondai_", "", comCls1.pstrIniFilePath)
        TextBox13.Text = comCls1.GetIni("CSV", "BunruiB", "", comCls1.pstrIniFilePath)
        TextBox14.Text = comCls1.GetIni("CSV", "BunruiA", "", comCls1.pstrIniFilePath)

    End Sub

    '//////////////////////////////////
    ''' <summary>ＣＳＶ設定保存処理</summary>
    Private Sub csvSetPut()
        comCls1.PutIni("CSV", "Seikai_", TextBox11.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("CSV", "Mondai_", TextBox12.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("CSV", "BunruiB", TextBox13.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("CSV", "BunruiA", TextBox14.Text, comCls1.pstrIniFilePath)
    End Sub

    '//////////////////////////////////
    ''' <summary>マウスクリック設定読込処理</summary>
    Private Sub ClickSetGet()
        ' The MouseClick section holds two triples: COLOR1 to COLOR3 go to TxtClickColor1 to 3,
        ' and B_COLOR1 to B_COLOR3 go to TxtClickColor4 to 6. btnClickColor1_Click fills all six
        ' with HTML colour text.
        TxtClickColor1.Text = comCls1.GetIni("MouseClick", "COLOR1", "", comCls1.pstrIniFilePath)
        TxtClickColor2.Text = comCls1.GetIni("MouseClick", "COLOR2", "", comCls1.pstrIniFilePath)
        TxtClickColor3.Text = comCls1.GetIni("MouseClick", "COLOR3", "", comCls1.pstrIniFilePath)

        TxtClickColor4.Text = comCls1.GetIni("MouseClick", "B_COLOR1", "", comCls1.pstrIniFilePath)
        TxtClickColor5.Text = comCls1.GetIni("MouseClick", "B_COLOR2", "", comCls1.pstrIniFilePath)
        TxtClickColor6.Text = comCls1.GetIni("MouseClick", "B_COLOR3", "", comCls1.pstrIniFilePath)
    End Sub

    '//////////////////////////////////
    ''' <summary>マウスクリック設定保存処理</summary>
    Private Sub ClickSetPut()
        comCls1.PutIni("MouseClick", "COLOR1", TxtClickColor1.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("MouseClick", "COLOR2", TxtClickColor2.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("MouseClick", "COLOR3", TxtClickColor3.Text, comCls1.pstrIniFilePath)

        comCls1.PutIni("MouseClick", "B_COLOR1", TxtClickColor4.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("MouseClick", "B_COLOR2", TxtClickColor5.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("MouseClick", "B_COLOR3", TxtClickColor6.Text, comCls1.pstrIniFilePath)
    End Sub

    '//////////////////////////////////
    ''' <summary>文字色設定読込処理</summary>
    Private Sub colorSetGet()
        ' Unlike the Default section flags, this result is compared with the string "1", so only
        ' exact "1" ticks the box. colorSetPut writes the strings "1" and "0" to match.
        If comCls1.GetIni("COLOR", "XMLCHECK", 0, comCls1.pstrIniFilePath) = "1" Then
            chkColorSetXml.Checked = True   ' 値：１有効である
        Else
            ' その他：全般な無効
            chkColorSetXml.Checked = False
        End If

        ' １番目
        txtColor_C1.Text = comCls1.GetIni("COLOR", "COLOR1", "", comCls1.pstrIniFilePath)
        ' Each numbered slot pairs a COLORn value (txtColor_Cn, set by the colour picker) with a
        ' COLOR_TXTn value (txtColor_Tn, typed by the user).
        txtColor_T1.Text = comCls1.GetIni("COLOR", "COLOR_TXT1", "", comCls1.pstrIniFilePath)

        ' ２番目
        txtColor_C2.Text = comCls1.GetIni("COLOR", "COLOR2", "", comCls1.pstrIniFilePath)
        txtColor_T2.Text = comCls1.GetIni("COLOR", "COLOR_TXT2", "", comCls1.pstrIniFilePath)

        ' ３番目
        txtColor_C3.Text = comCls1.GetIni("COLOR", "COLOR3", "", comCls1.pstrIniFilePath)
        txtColor_T3.Text = comCls1.GetIni("COLOR", "COLOR_TXT3", "", comCls1.pstrIniFilePath)

        ' ４番目
        txtColor_C4.Text = comCls1.GetIni("COLOR", "COLOR4", "", comCls1.pstrIniFilePath)
        txtColor_T4.Text = comCls1.GetIni("COLOR", "COLOR_TXT4", "", comCls1.pstrIniFilePath)

        ' ５番目
        txtColor_C5.Text = comCls1.GetIni("COLOR", "COLOR5", "", comCls1.pstrIniFilePath)
        txtColor_T5.Text = comCls1.GetIni("COLOR", "COLOR_TXT5", "", comCls1.pstrIniFilePath)

        ' ６番目
        txtColor_C6.Text = comCls1.GetIni("COLOR", "COLOR6", "", comCls1.pstrIniFilePath)
        txtColor_T6.Text = comCls1.GetIni("COLOR", "COLOR_TXT6", "", comCls1.pstrIniFilePath)

        ' ７番目
        txtColor_C7.Text = comCls1.GetIni("COLOR", "COLOR7", "", comCls1.pstrIniFilePath)
        txtColor_T7.Text = comCls1.GetIni("COLOR", "COLOR_TXT7", "", comCls1.pstrIniFilePath)

        ' ８番目
        txtColor_C8.Text = comCls1.GetIni("COLOR", "COLOR8", "", comCls1.pstrIniFilePath)
        txtColor_T8.Text = comCls1.GetIni("COLOR", "COLOR_TXT8", "", comCls1.pstrIniFilePath)

        ' ９番目
        txtColor_C9.Text = comCls1.GetIni("COLOR", "COLOR9", "", comCls1.pstrIniFilePath)
        txtColor_T9.Text = comCls1.GetIni("COLOR", "COLOR_TXT9", "", comCls1.pstrIniFilePath)

        ' １０番目
        txtColor_C10.Text = comCls1.GetIni("COLOR", "COLOR10", "", comCls1.pstrIniFilePath)
        txtColor_T10.Text = comCls1.GetIni("COLOR", "COLOR_TXT10", "", comCls1.pstrIniFilePath)
    End Sub

    '//////////////////////////////////
    ''' <summary>文字色設定保存処理</summary>
    Private Sub colorSetPut()
        ' XMLにて文字色を設定できるようにする
        If chkColorSetXml.Checked Then
            comCls1.PutIni("COLOR", "XMLCHECK", "1", comCls1.pstrIniFilePath)
        Else
            comCls1.PutIni("COLOR", "XMLCHECK", "0", comCls1.pstrIniFilePath)
        End If

        ' All ten COLORn keys are written before the ten COLOR_TXTn keys. Each key is independent,
        ' so this order differs from the load order without effect.
        comCls1.PutIni("COLOR", "COLOR1", txtColor_C1.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("COLOR", "COLOR2", txtColor_C2.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("COLOR", "COLOR3", txtColor_C3.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("COLOR", "COLOR4", txtColor_C4.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("COLOR", "COLOR5", txtColor_C5.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("COLOR", "COLOR6", txtColor_C6.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("COLOR", "COLOR7", txtColor_C7.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("COLOR", "COLOR8", txtColor_C8.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("COLOR", "COLOR9", txtColor_C9.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("COLOR", "COLOR10", txtColor_C10.Text, comCls1.pstrIniFilePath)

        comCls1.PutIni("COLOR", "COLOR_TXT1", txtColor_T1.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("COLOR", "COLOR_TXT2", txtColor_T2.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("COLOR", "COLOR_TXT3", txtColor_T3.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("COLOR", "COLOR_TXT4", txtColor_T4.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("COLOR", "COLOR_TXT5", txtColor_T5.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("COLOR", "COLOR_TXT6", txtColor_T6.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("COLOR", "COLOR_TXT7", txtColor_T7.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("COLOR", "COLOR_TXT8", txtColor_T8.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("COLOR", "COLOR_TXT9", txtColor_T9.Text, comCls1.pstrIniFilePath)
        comCls1.PutIni("COLOR", "COLOR_TXT10", txtColor_T10.Text, comCls1.pstrIniFilePath)
    End Sub

    '//////////////////////////////////
    ''' <summary>音源参照クリック処理１</summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' 音源１の参照処理
        Dim tpstrThisFile1 As String
        ' The current path is passed to the picker. An empty return is treated as "no choice", so
        ' cancelling the picker keeps the existing path instead of blanking it.
        tpstrThisFile1 = comCls1.pFileOpen("WAV", TextBox15.Text)
        If tpstrThisFile1 <> "" Then
            TextBox15.Text = tpstrThisFile1
        End If
    End Sub

    '//////////////////////////////////
    ''' <summary>音源参照クリック処理２</summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' 音源２の参照処理
        Dim tpstrThisFile2 As String
        ' Same rule as Button3_Click, applied to the second sound path in TextBox16.
        tpstrThisFile2 = comCls1.pFileOpen("WAV", TextBox16.Text)
        If tpstrThisFile2 <> "" Then
            TextBox16.Text = tpstrThisFile2
        End If
    End Sub

    '//////////////////////////////////
    ''' <summary>カラー設定クリック処理</summary>
    Private Sub btnColor1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor1.Click, btnColor2.Click, btnColor3.Click, btnColor4.Click, btnColor5.Click, btnColor6.Click, btnColor7.Click, btnColor8.Click, btnColor9.Click, btnColor10.Click
        ' One handler serves all ten colour buttons. Select Case True runs the first Case whose
        ' reference test holds, so each button fills its own txtColor_Cn box and any other sender
        ' does nothing.
        Select Case True
            Case sender Is btnColor1
                setColorText(txtColor_C1)
            Case sender Is btnColor2
                setColorText(txtColor_C2)
            Case sender Is btnColor3
                setColorText(txtColor_C3)
            Case sender Is btnColor4
                setColorText(txtColor_C4)
            Case sender Is btnColor5
                setColorText(txtColor_C5)
            Case sender Is btnColor6
                setColorText(txtColor_C6)
            Case sender Is btnColor7
                setColorText(txtColor_C7)
            Case sender Is btnColor8
                setColorText(txtColor_C8)
            Case sender Is btnColor9
                setColorText(txtColor_C9)
            Case sender Is btnColor10
                setColorText(txtColor_C10)
        End Select
    End Sub

    '//////////////////////////////////
    ''' <summary>カラー設定クリック処理</summary>
    Private Sub setColorText(ByRef txt As TextBox)
        ' A new dialog is created on each call, and it is not seeded from the box's current text,
        ' so it opens on its default colour.
        Dim objColorDialog As New ColorDialog()
        ' On Cancel the text box is left unchanged.
        If objColorDialog.ShowDialog() = DialogResult.OK Then
            ' A colour picked in the dialog comes back unnamed, so ToHtml gives hex form; for
            ' example, red 255, green 128, blue 0 becomes "#FF8000".
            txt.Text = System.Drawing.ColorTranslator.ToHtml(objColorDialog.Color)
        End If
    End Sub

    '//////////////////////////////////
    ''' <summary>マウスクリック設定クリック処理</summary>
    Private Sub btnClickColor1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClickColor1.Click, btnClickColor2.Click, btnClickColor3.Click, btnClickColor4.Click, btnClickColor5.Click, btnClickColor6.Click
        ' The same dispatch pattern as btnColor1_Click, mapping the six click-colour buttons to
        ' TxtClickColor1 through TxtClickColor6.
        Select Case True
            Case sender Is btnClickColor1
                setColorText(TxtClickColor1)
            Case sender Is btnClickColor2
                setColorText(TxtClickColor2)
            Case sender Is btnClickColor3
                setColorText(TxtClickColor3)
            Case sender Is btnClickColor4
                setColorText(TxtClickColor4)
            Case sender Is btnClickColor5
                setColorText(TxtClickColor5)
            Case sender Is btnClickColor6
                setColorText(TxtClickColor6)

        End Select
    End Sub

End Class
