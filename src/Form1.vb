Imports System.IO
Imports System.Text

''' <summary>
''' メイン画面。問題一覧（DataGridView1）と問題表示（RichTextBox1）、解答ボタンを持ちます。
''' 問題データ本体は Form2.DataGridView1 にあり、No 列（1 から）がその行番号を指します。
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Shared helper instance; its pstrOpenFilePath is the starting point for the open dialogs in
    ''' the file menu and is updated after an XML file is opened, and its colouring, URL-encoding
    ''' and loading helpers serve the display.
    ''' </summary>
    Public pCom As New comCls1

    ' setting.ini の値
    Private strWavMaru As String = ""
    Private strWavBatu As String = ""
    Private strGaibu As String = ""
    Private strGaibu_1 As String = ""
    ''' <summary>
    ''' showMondai compares this with "1" only, so any other value, including an unset key, keeps
    ''' the external program manual.
    ''' </summary>
    Private strGaibu_AutoFlag As String = ""
    Private strSearchEngine As String = ""
    ''' <summary>
    ''' Colouring of the question text from the COLOR section runs only when this holds "1".
    ''' </summary>
    Private strXmlCheck As String = ""
    ''' <summary>
    ''' Arrays run 0 to 10 and only slots 1 to 10 are filled; strColor(n) is the HTML colour for the
    ''' text in strColorTxt(n).
    ''' </summary>
    Private strColor(10) As String
    Private strColorTxt(10) As String
    ' 一覧作成中は問題を表示しない
    Private blnGridSet As Boolean = False

    '//////////////////////////////////
    ''' <summary>フォームロード処理</summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' iniSaiSetting fills the button captions and the fields showMondai and the answer handler
        ' read, and SetColorShortCut builds the colour items of the right-click menu from the
        ' MouseClick section.
        Call iniSaiSetting()
        Call SetColorShortCut()
    End Sub

    '//////////////////////////////////
    ''' <summary>フォント設定処理（問題表示と同じフォントにする）</summary>
    Public Sub fontsetting(ByVal rtb As RichTextBox)
        ' The display's Font object is assigned as is, so another screen matches the question
        ' display; the tests expect the results screen's font to equal Form1's.
        rtb.Font = RichTextBox1.Font
    End Sub

    '//////////////////////////////////
    ''' <summary>初期設定読込処理</summary>
    Public Sub iniSaiSetting()
        ' Each caption is also the answer the button gives, since the answer handler compares the
        ' caption with the correct answer, so changing a caption changes which answer that button
        ' can give.
        Button1.Text = comCls1.GetIni("Default", "Button1Text", "1", comCls1.pstrIniFilePath)
        Button2.Text = comCls1.GetIni("Default", "Button2Text", "2", comCls1.pstrIniFilePath)
        Button3.Text = comCls1.GetIni("Default", "Button3Text", "3", comCls1.pstrIniFilePath)
        Button4.Text = comCls1.GetIni("Default", "Button4Text", "4", comCls1.pstrIniFilePath)
        Button5.Text = comCls1.GetIni("Default", "Button5Text", "5", comCls1.pstrIniFilePath)

        ' An empty sound path means no sound for that outcome.
        strWavMaru = comCls1.GetIni("Default", "WavMaru", "", comCls1.pstrIniFilePath)
        strWavBatu = comCls1.GetIni("Default", "WavBatu", "", comCls1.pstrIniFilePath)
        strGaibu = comCls1.GetIni("Default", "Gaibu", "", comCls1.pstrIniFilePath)
        strGaibu_1 = comCls1.GetIni("Default", "Gaibu_1", "", comCls1.pstrIniFilePath)
        strGaibu_AutoFlag = comCls1.GetIni("Default", "Gaibu_AutoFlag", 0, comCls1.pstrIniFilePath)
        strSearchEngine = comCls1.GetIni("Default", "SearchEngine", "", comCls1.pstrIniFilePath)

        strXmlCheck = comCls1.GetIni("COLOR", "XMLCHECK", 0, comCls1.pstrIniFilePath)
        ' Reads ten pairs, COLORn with COLOR_TXTn; a pair with empty text is skipped in
        ' showMondai, so unset pairs do nothing.
        For intNo As Integer = 1 To 10
            strColor(intNo) = comCls1.GetIni("COLOR", "COLOR" & intNo, "", comCls1.pstrIniFilePath)
            strColorTxt(intNo) = comCls1.GetIni("COLOR", "COLOR_TXT" & intNo, "", comCls1.pstrIniFilePath)
        Next
    End Sub

    '//////////////////////////////////
    ''' <summary>右クリック着色ショートカット作成処理</summary>
    Public Sub SetColorShortCut()
        ' 前回作成した色の項目（Tag に色を持つ）を消してから作り直す
        For intIdx As Integer = ContextMenuStrip1.Items.Count - 1 To 0 Step -1
            ' Walking backwards keeps RemoveAt from shifting items not yet visited; only items
            ' whose Tag is a Color go, so the fixed menu items stay and a repeated call after
            ' saving options does not duplicate entries.
            If TypeOf ContextMenuStrip1.Items(intIdx).Tag Is Color Then ContextMenuStrip1.Items.RemoveAt(intIdx)
        Next
        ' Three text-colour items from COLOR1 to COLOR3 are appended before three background items
        ' from B_COLOR1 to B_COLOR3; with COLOR1=#FF0000 and B_COLOR2=#FFFF00 set, the menu gets a
        ' red text item followed by a yellow background item.
        For intNo As Integer = 1 To 3
            addColorItem("文字色" & intNo, comCls1.GetIni("MouseClick", "COLOR" & intNo, "", comCls1.pstrIniFilePath), AddressOf ColorItem_Click)
        Next
        For intNo As Integer = 1 To 3
            addColorItem("背景色" & intNo, comCls1.GetIni("MouseClick", "B_COLOR" & intNo, "", comCls1.pstrIniFilePath), AddressOf BackColorItem_Click)
        Next
    End Sub

    ''' <summary>
    ''' Builds one menu item whose Tag holds the parsed colour; that Tag marks the item for removal
    ''' on rebuild and is the value the click handler applies.
    ''' </summary>
    Private Sub addColorItem(ByVal strText As String, ByVal strHtmlColor As String, ByVal objHandler As EventHandler)
        ' 未設定の色は項目を作らない
        If strHtmlColor = "" Then Exit Sub
        ' Caption shows the label and the configured value, e.g. "文字色1 #FF0000".
        Dim objItem As New ToolStripMenuItem(strText & " " & strHtmlColor, Nothing, objHandler)
        ' ColorTranslator.FromHtml turns "#FF0000" into red.
        objItem.Tag = ColorTranslator.FromHtml(strHtmlColor)
        objItem.ForeColor = objItem.Tag
        ContextMenuStrip1.Items.Add(objItem)
    End Sub

    Private Sub ColorItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' sender is the clicked item, and its Tag colour is applied only to the current selection
        ' of the display.
        RichTextBox1.SelectionColor = sender.Tag
    End Sub

    Private Sub BackColorItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Same as the text-colour handler but sets the background of the selection.
        RichTextBox1.SelectionBackColor = sender.Tag
    End Sub

    '//////////////////////////////////
    ''' <summary>問題一覧作成処理（ファイルを開いた後）</summary>
    Public Sub setForm1Grid()
        ' Blocks SelectionChanged from calling showMondai while rows are cleared and re-added.
        blnGridSet = True
        DataGridView1.Rows.Clear()
        ' One list row per bank row: No is the bank index plus 1, the question comes from bank
        ' column 2, the mark starts blank and the answer "-", and categories and rate are copied,
        ' so the second bank row becomes No "2".
        For Each objRow As DataGridViewRow In Form2.DataGridView1.Rows
            ' No, Que, Sei, Ans, BUN1, BUN2, Ritu
            DataGridView1.Rows.Add(objRow.Index + 1, objRow.Cells(2).Value & "", "", "-", _
                                   objRow.Cells(comCls1.stcIndex_Form2Grid.BunRui1).Value & "", _
                                   objRow.Cells(comCls1.stcIndex_Form2Grid.BunRui2).Value & "", _
                                   objRow.Cells(comCls1.stcIndex_Form2Grid.SRitu).Value & "")
        Next
        blnGridSet = False
        ' dtp4 is reset and started again on every rebuild.
        dtp4.Reset()
        dtp4.StartTime()
        If DataGridView1.Rows.Count > 0 Then
            ' Clearing the current cell first forces a selection change even when row 0 was
            ' already current, so question 1 is displayed after every open, with blnGridSet now
            ' False.
            DataGridView1.CurrentCell = Nothing
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
        End If
    End Sub

    '//////////////////////////////////
    ''' <summary>選択行の問題表示処理</summary>
    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView1.SelectionChanged
        If Not blnGridSet Then Call showMondai()
    End Sub

    ''' <summary>
    ''' Shows the bank entry behind the current list row in question mode: plain question text when
    ''' no stored question exists, otherwise Form2.Button2_Click fills the display, which the tests
    ''' show brings back text saved with 記録 together with its colours.
    ''' </summary>
    Public Sub showMondai()
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        ' Mode is set before display so btnMode and btnKiroku act on the question, not the
        ' explanation.
        comCls1.pMode_Form1 = comCls1.stcMode_Form1.Mondai
        ' No is 1-based, so No 2 maps to bank row index 1.
        Dim objRow As DataGridViewRow = Form2.DataGridView1.Rows(DataGridView1.CurrentRow.Cells(0).Value - 1)
        ' Appending "" turns a null cell into "", so a missing value counts as no stored question.
        If objRow.Cells(comCls1.stcIndex_Form2Grid.Mondai).Value & "" = "" Then
            RichTextBox1.Text = objRow.Cells(2).Value & ""
        Else
            Form2.Button2_Click(Nothing, Nothing)
        End If

        ' 文字色設定
        If strXmlCheck = "1" Then
            For intNo As Integer = 1 To 10
                If strColorTxt(intNo) <> "" Then
                    ' Colouring runs after the text is set, because replacing the text would drop
                    ' it.
                    pCom.setRichTextBoxColor(ColorTranslator.FromHtml(strColor(intNo)), strColorTxt(intNo), RichTextBox1)
                End If
            Next
        End If

        ' 外部実行（自動）
        If strGaibu_AutoFlag = "1" Then Call gaibuExe()
    End Sub

    '//////////////////////////////////
    ''' <summary>解答ボタンクリック処理</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click
        ' With no current row, e.g. an empty list after opening a file with no question blocks,
        ' pressing a button does nothing.
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim objRow As DataGridViewRow = DataGridView1.CurrentRow
        Dim objBankRow As DataGridViewRow = Form2.DataGridView1.Rows(objRow.Cells(0).Value - 1)
        ' One handler serves all five buttons; the answer is the caption of the button pressed.
        Dim strAns As String = sender.Text
        ' Exact string comparison with bank column 3; caption "東京" against stored "東京" is correct.
        Dim blnSeikai As Boolean = (strAns = objBankRow.Cells(3).Value & "")

        objRow.Cells(comCls1.stcForm1Grid.DGV_ANS).Value = strAns
        objRow.Cells(comCls1.stcForm1Grid.DGV_SEI).Value = If(blnSeikai, "○", "×")

        ' 解答数、正解数、正答率
        Dim intKaiSu As Integer = Val(objBankRow.Cells(comCls1.stcIndex_Form2Grid.KaiSu).Value & "") + 1
        ' Val of an empty cell gives 0, so counting starts from zero on a question never answered.
        Dim intSeiSu As Integer = Val(objBankRow.Cells(comCls1.stcIndex_Form2Grid.SeiSu).Value & "") + If(blnSeikai, 1, 0)
        ' intKaiSu is at least 1 here, so the division never sees zero; right then wrong gives 1
        ' correct of 2 answers, 1*100/2 = 50, formatted "50.0".
        Dim strRitu As String = Format(intSeiSu * 100 / intKaiSu, "0.0")
        ' Counts go back into the bank as strings, so they travel with XML and CSV saves.
        objBankRow.Cells(comCls1.stcIndex_Form2Grid.KaiSu).Value = intKaiSu.ToString
        objBankRow.Cells(comCls1.stcIndex_Form2Grid.SeiSu).Value = intSeiSu.ToString
        objBankRow.Cells(comCls1.stcIndex_Form2Grid.SRitu).Value = strRitu
        objRow.Cells(comCls1.stcForm1Grid.DGV_RiT).Value = strRitu

        ' 音
        Dim strWav As String = If(blnSeikai, strWavMaru, strWavBatu)
        ' With no file configured for this outcome nothing plays.
        If strWav <> "" Then
            Dim objPlayer As New System.Media.SoundPlayer(strWav)
            ' SoundPlayer.Play returns before playback ends.
            objPlayer.Play()
        End If
    End Sub

    '//////////////////////////////////
    ''' <summary>問題／解説切替処理</summary>
    Private Sub btnMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMode.Click
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        ' Toggles: from question mode it switches to explanation and Form2.Button4_Click fills the
        ' display; otherwise showMondai shows the question and sets question mode again.
        If comCls1.pMode_Form1 = comCls1.stcMode_Form1.Mondai Then
            comCls1.pMode_Form1 = comCls1.stcMode_Form1.Kaisetu
            Form2.Button4_Click(Nothing, Nothing)
        Else
            Call showMondai()
        End If
    End Sub

    '//////////////////////////////////
    ''' <summary>記録クリック処理（表示中のリッチテキストを保存）</summary>
    Private Sub btnKiroku_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKiroku.Click
        ' Stores the display as the question or the explanation depending on mode, so text typed
        ' after btnMode switched to explanation is saved as the explanation.
        If comCls1.pMode_Form1 = comCls1.stcMode_Form1.Mondai Then
            Form2.Button1_Click(Nothing, Nothing)
        Else
            Form2.Button3_Click(Nothing, Nothing)
        End If
    End Sub

    '//////////////////////////////////
    ''' <summary>ファイルメニュー処理</summary>
    Private Sub CSVを開くToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSVを開くToolStripMenuItem.Click
        ' The list is rebuilt only when the CSV load reports success.
        If Form2.csvFileModeExe(pCom.pstrOpenFilePath, True) Then Call setForm1Grid()
    End Sub

    ''' <summary>
    ''' Form2.main returning False alone would leave stale rows in the main list.
    ''' </summary>
    Private Sub 定型文を開くToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 定型文を開くToolStripMenuItem.Click
        ' 問題ブロックのないファイルは False でも一覧が空になっているので、行数が違えば合わせる
        If Form2.main(pCom.pstrOpenFilePath, True) OrElse Form2.DataGridView1.Rows.Count <> DataGridView1.Rows.Count Then Call setForm1Grid()
    End Sub

    Private Sub XMLを開くToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XMLを開くToolStripMenuItem.Click
        ' An empty result means the dialog was cancelled and nothing changes.
        Dim strFile As String = comCls1.pFileOpen(comCls1.FileType_OpenNow.Xml, pCom.pstrOpenFilePath)
        If strFile = "" Then Exit Sub
        ' The bank is filled before the path is remembered, and the list is rebuilt from it
        ' afterwards.
        comCls1.ReadXml(Form2.DataGridView1, strFile)
        ' Later open dialogs start from this file.
        pCom.pstrOpenFilePath = strFile
        Call setForm1Grid()
    End Sub

    Private Sub XMLで保存ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XMLで保存ToolStripMenuItem.Click
        ' The tests show an XML save keeps stored rich text and answer counts through a reload.
        Dim strFile As String = getSaveFile("xmlファイル(*.xml)|*.xml")
        If strFile <> "" Then comCls1.writeXml(Form2.DataGridView1, strFile)
    End Sub

    Private Sub CSVで保存ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSVで保存ToolStripMenuItem.Click
        Dim strFile As String = getSaveFile("csvファイル(*.csv)|*.csv")
        ' The tests show reopening this CSV gives the same bank rows.
        If strFile <> "" Then Form2.SaveCsv(Form2.DataGridView1, strFile)
    End Sub

    Private Function getSaveFile(ByVal strFilter As String) As String
        Dim sfd As New SaveFileDialog
        ' For XML the filter becomes "xmlファイル(*.xml)|*.xml|すべてのファイル(*.*)|*.*", with the given type
        ' first and therefore preselected.
        sfd.Filter = strFilter & "|すべてのファイル(*.*)|*.*"
        sfd.Title = "保存するファイルを選択してください"
        ' Cancel returns "", which callers treat as nothing to save.
        If sfd.ShowDialog() = DialogResult.OK Then Return sfd.FileName
        Return ""
    End Function

    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click
        Me.Close()
    End Sub

    '//////////////////////////////////
    ''' <summary>表示メニュー処理</summary>
    Private Sub 一覧ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 一覧ToolStripMenuItem.Click
        ' Non-modal; the tests show closing it only hides it, so the bank stays loaded.
        Form2.Show()
    End Sub

    Private Sub 正解率ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 正解率ToolStripMenuItem.Click
        ' Modal, so the main screen waits until the results screen closes.
        Form4.ShowDialog()
    End Sub

    Private Sub オプションToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles オプションToolStripMenuItem.Click
        ' Non-modal, so the main screen stays usable while options are open.
        Form3.Show()
    End Sub

    '//////////////////////////////////
    ''' <summary>右クリックメニュー処理</summary>
    Private Sub 検索ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 検索ToolStripMenuItem.Click
        ' The search URL is the SearchEngine prefix followed by the UTF-8 percent-encoded
        ' selection, and Process.Start hands it to the shell to open.
        Process.Start(strSearchEngine & pCom.UrlEncode(RichTextBox1.SelectedText, Encoding.UTF8))
    End Sub

    Private Sub 外部実行ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 外部実行ToolStripMenuItem.Click
        Call gaibuExe()
    End Sub

    Private Sub 読込ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 読込ToolStripMenuItem.Click
        ' The tests show this loads an RTF file picked in a dialog into the display.
        pCom.test(RichTextBox1)
    End Sub

    '//////////////////////////////////
    ''' <summary>外部実行処理（%TEXT_FILE% は表示中の問題を書き出したファイルに置き換える）</summary>
    Private Sub gaibuExe()
        ' Nothing runs when no program is configured.
        If strGaibu = "" Then Exit Sub
        ' The same temporary file is overwritten on every run.
        Dim strTextFile As String = Path.Combine(comCls1.pstrCurrentPath, "tempText.txt")
        ' Written as Shift_JIS; the tests read it back with that encoding.
        File.WriteAllText(strTextFile, RichTextBox1.Text, Encoding.GetEncoding("Shift_JIS"))
        ' Gaibu_1 is the argument template: "-f %TEXT_FILE%" becomes "-f" plus the temporary file
        ' path; the program is started without waiting for it.
        Process.Start(strGaibu, strGaibu_1.Replace("%TEXT_FILE%", strTextFile))
    End Sub
End Class
