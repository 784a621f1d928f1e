Imports System.IO

''' <summary>問題表示の右クリックメニュー：着色ショートカット、検索、外部実行、読込</summary>
Public Class RightClickTests
    Private Function ColorItems() As ToolStripItem()
        ' Colour items are found by the Tag type, the same marker SetColorShortCut uses.
        Return Forms.Form1.ContextMenuStrip1.Items.Cast(Of ToolStripItem).Where(Function(i) TypeOf i.Tag Is Color).ToArray()
    End Function

    <Fact>
    Public Sub ColorShortcuts_FollowMouseClickSettingAndColourTheSelection()
        ' COLOR2 is empty and skipped, giving a red text item and a yellow background item.
        OpenThreeCsv("[MouseClick]", "COLOR1=#FF0000", "COLOR2=", "B_COLOR2=#FFFF00")
        Dim objItems As ToolStripItem() = ColorItems()
        Assert.Equal(2, objItems.Length)

        Forms.Form1.RichTextBox1.Select(0, 2)
        objItems(0).PerformClick()
        objItems(1).PerformClick()
        Assert.Equal(Color.Red.ToArgb(), Forms.Form1.RichTextBox1.SelectionColor.ToArgb())
        Assert.Equal(Color.Yellow.ToArgb(), Forms.Form1.RichTextBox1.SelectionBackColor.ToArgb())

        ' オプションの保存で作り直す：空にした色は項目が消える
        Forms.Form3.Show()
        ' After save, colour 1 is gone and colour 3 is blue: blue text item, then yellow
        ' background.
        Forms.Form3.TxtClickColor1.Text = ""
        Forms.Form3.TxtClickColor3.Text = "#0000FF"
        Forms.Form3.Button1.PerformClick()
        Assert.Equal({Color.Blue.ToArgb(), Color.Yellow.ToArgb()}, ColorItems().Select(Function(i) CType(i.Tag, Color).ToArgb()).ToArray())
    End Sub

    <Fact>
    Public Sub Search_OpensSearchEngineWithEncodedSelection()
        ' Mono はここで URL をブラウザに渡せないので、SearchEngine をフォルダにして、
        ' 「設定＋エンコードした選択文字」と同じ名前のスクリプトだけを置く。開かれた名前がこれと違えば失敗する
        Dim strDir As String = NewDir()
        Dim strOut As String = Path.Combine(strDir, "opened.txt")
        ' The script is named as the SearchEngine prefix followed by the encoded selection, and
        ' records the path it was run as.
        WriteScript(Path.Combine(strDir, "q=%E6%97%A5%E6%9C%AC%E3%81%AE%E9%A6%96"), "printf '%s' ""$0"" > """ & strOut & """")
        OpenThreeCsv("[Default]", "SearchEngine=" & strDir & "/q=")
        Forms.Form1.RichTextBox1.Select(0, 4)
        Forms.Form1.検索ToolStripMenuItem.PerformClick()
        Assert.Equal(strDir & "/q=%E6%97%A5%E6%9C%AC%E3%81%AE%E9%A6%96", Text.Encoding.UTF8.GetString(WaitForFile(strOut)))
    End Sub

    <Fact>
    Public Sub External_RunsGaibuWithTextFileAndAgainOnEachQuestionWhenAuto()
        Dim strDir As String = NewDir()
        Dim strCopy As String = Path.Combine(strDir, "copy.txt")
        Dim strScript As String = Path.Combine(strDir, "copy.sh")
        WriteScript(strScript, "cp ""$2"" """ & strCopy & """")
        ' The script copies its second argument, which follows "-f" and is the temporary file.
        OpenThreeCsv("[Default]", "Gaibu=" & strScript, "Gaibu_1=-f %TEXT_FILE%")
        Forms.Form1.外部実行ToolStripMenuItem.PerformClick()
        Assert.Equal("日本の首都は？", SJis.GetString(WaitForFile(strCopy)))

        File.Delete(strCopy)
        ' With the auto flag off, moving to another question must not run the program.
        Forms.Form1.DataGridView1.CurrentCell = Forms.Form1.DataGridView1.Rows(1).Cells(1)
        Threading.Thread.Sleep(500)
        Assert.False(File.Exists(strCopy))

        ' Turning the flag on and rereading settings makes the next question run the program with
        ' its new text.
        WindowsApplication1.comCls1.PutIni("Default", "Gaibu_AutoFlag", "1", WindowsApplication1.comCls1.pstrIniFilePath)
        Forms.Form1.iniSaiSetting()
        Forms.Form1.DataGridView1.CurrentCell = Forms.Form1.DataGridView1.Rows(2).Cells(1)
        Assert.Equal("1+1は？", SJis.GetString(WaitForFile(strCopy)))
    End Sub

    <Fact>
    Public Sub Load_ShowsTheRtfFileChosenInTheDialog()
        OpenThreeCsv()
        Dim strRtf As String = Path.Combine(NewDir(), "q.rtf")
        ' Minimal RTF; the bold group still reads as plain "loaded text".
        File.WriteAllText(strRtf, "{\rtf1\ansi{\fonttbl{\f0 Arial;}}\f0 loaded {\b text}\par}")
        ChooseFileInNextDialog(strRtf, "*.rtf")
        Forms.Form1.読込ToolStripMenuItem.PerformClick()
        Assert.Equal("loaded text", Forms.Form1.RichTextBox1.Text.TrimEnd())
    End Sub

    Private Sub WriteScript(strFile As String, strBody As String)
        ' A shell header and an executable bit let Process.Start run the file directly.
        File.WriteAllText(strFile, "#!/bin/sh" & vbLf & strBody & vbLf)
        Process.Start("chmod", "+x """ & strFile & """").WaitForExit()
    End Sub
End Class
