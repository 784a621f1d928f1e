Imports System.IO

''' <summary>解答（○×、回数、正答率、音）、問題／解説の切替と記録、文字色、正解率画面</summary>
Public Class AnswerTests
    ''' <summary>2 分類 4 問を開き、解答ボタンの文字を設定して Form1 を表示する</summary>
    Private Function OpenFour(ParamArray strIniLines() As String) As String
        ' Four questions in 地理/日本, 地理/世界 and 算数/計算 twice; Button1 is right for row 0 and Button3
        ' for row 2, while Button2 ("パリ") is wrong for row 0; extra lines follow the Default
        ' section, and the returned path is what later PutIni calls write to.
        Return OpenCsv({"地理,日本,日本の首都は？,東京", "地理,世界,フランスの首都は？,パリ", "算数,計算,1+1は？,2", "算数,計算,2+2は？,4"},
                       {"[Default]", "Button1Text=東京", "Button2Text=パリ", "Button3Text=2"}.Concat(strIniLines).ToArray())
    End Function

    ''' <summary>利用者と同じく一覧の行を選び、解答ボタンを押す</summary>
    Private Sub Answer(intRow As Integer, objButton As Button)
        ' Setting CurrentCell raises SelectionChanged, so showMondai runs before the button is
        ' pressed, as with a mouse click.
        Forms.Form1.DataGridView1.CurrentCell = Forms.Form1.DataGridView1.Rows(intRow).Cells(1)
        objButton.PerformClick()
    End Sub

    ''' <summary>正答率画面を BunruiCheck の値で開き、その本文を返す</summary>
    Private Function Results(strIni As String, strBunruiCheck As String) As String
        ' Clearing Forms.Form4 makes the next access create a new screen, so it reads the
        ' BunruiCheck just written.
        WindowsApplication1.comCls1.PutIni("Default", "BunruiCheck", strBunruiCheck, strIni)
        Forms.Form4 = Nothing
        Forms.Form4.Show()
        Return Forms.Form4.RichTextBox1.Text
    End Function

    <Fact>
    Public Sub Answer_MarksCountsAndKeepsThemThroughXml()
        OpenFour()
        ' Row 0 right then wrong gives 1 of 2 = 50.0 with the last mark ×, and row 1 answered 東京
        ' gives 0 of 1 = 0.0.
        Answer(0, Forms.Form1.Button1)
        Answer(1, Forms.Form1.Button1)
        Answer(0, Forms.Form1.Button2)
        With Forms.Form1.DataGridView1
            Assert.Equal({"1", "日本の首都は？", "×", "パリ", "地理", "日本", "50.0"}, Cells(Forms.Form1.DataGridView1)(0))
            Assert.Equal({"×", "東京", "0.0"}, {.Rows(1).Cells("Sei").Value, .Rows(1).Cells("Ans").Value, .Rows(1).Cells("Ritu").Value})
        End With
        ' 正解数、解答数、正答率（Form2 の 8～10 列）
        Assert.Equal({"1", "2", "50.0"}, Cells(Forms.Form2.DataGridView1)(0).Skip(8).Take(3).ToArray())

        ' Round trip: save the bank, reset settings, reload and rebuild, and counts and rate must
        ' be unchanged.
        Dim strXml As String = Path.Combine(NewDir(), "q.xml")
        WindowsApplication1.comCls1.writeXml(Forms.Form2.DataGridView1, strXml)
        UseIni()
        WindowsApplication1.comCls1.ReadXml(Forms.Form2.DataGridView1, strXml)
        Forms.Form1.setForm1Grid()
        Assert.Equal({"1", "2", "50.0"}, Cells(Forms.Form2.DataGridView1)(0).Skip(8).Take(3).ToArray())
        Assert.Equal("50.0", Forms.Form1.DataGridView1.Rows(0).Cells("Ritu").Value)
    End Sub

    <Fact>
    Public Sub Answer_PlaysTheSoundSetForRightOrWrong()
        ' ALSA の出力をファイルにして、鳴らした WAV のデータを確かめる
        Dim strDir As String = NewDir()
        Dim strOut As String = Path.Combine(strDir, "out.raw")
        ' Sends the default sound output to a raw file so the samples played can be read back.
        File.WriteAllText(Path.Combine(strDir, "asound.conf"), "pcm.!default { type file slave.pcm { type null } file """ & strOut & """ format ""raw"" }" & vbLf)
        Environment.SetEnvironmentVariable("ALSA_CONFIG_PATH", Path.Combine(strDir, "asound.conf"))
        ' Right plays +1000 samples and wrong plays -1000, so the first two output bytes tell
        ' which file sounded.
        Dim strMaru As String = WriteWav(strDir, "maru.wav", 1000)
        Dim strBatu As String = WriteWav(strDir, "batu.wav", -1000)
        OpenFour("WavMaru=" & strMaru, "WavBatu=" & strBatu)

        ' 東京 is wrong for row 1, so the first sample written must be -1000 in little-endian bytes.
        Answer(1, Forms.Form1.Button1)
        Dim bytOut As Byte() = WaitForFile(strOut)
        Assert.Equal(BitConverter.GetBytes(CShort(-1000)), bytOut.Take(2).ToArray())
    End Sub

    <Fact>
    Public Sub ModeSwitchAndRecord_StoreQuestionAndExplanationWithColours()
        ' 問題を開く前（Form1 の一覧に行がない）の記録は何もしない
        UseIni()
        ' Called before any question is open; the test passes if neither call throws.
        Forms.Form2.Button1_Click(Nothing, Nothing)
        Forms.Form2.Button3_Click(Nothing, Nothing)
        OpenFour()
        With Forms.Form1
            ' Colours the first six characters red, records them as the question, then switches to
            ' explanation mode and records new text.
            .RichTextBox1.Text = "edited question"
            .RichTextBox1.Select(0, 6)
            .RichTextBox1.SelectionColor = Color.Red
            .btnKiroku.PerformClick()
            .btnMode.PerformClick()
            Assert.Equal(WindowsApplication1.comCls1.stcMode_Form1.Kaisetu, WindowsApplication1.comCls1.pMode_Form1)
            .RichTextBox1.Text = "explanation"
            .btnKiroku.PerformClick()

            ' 他の問題へ移って戻ると、記録した問題が色付きで問題モードに出る
            .DataGridView1.CurrentCell = .DataGridView1.Rows(1).Cells(1)
            Assert.Equal("フランスの首都は？", .RichTextBox1.Text)
            .DataGridView1.CurrentCell = .DataGridView1.Rows(0).Cells(1)
            Assert.Equal(WindowsApplication1.comCls1.stcMode_Form1.Mondai, WindowsApplication1.comCls1.pMode_Form1)
            Assert.Equal("edited question", .RichTextBox1.Text.TrimEnd())
            ' Character 0 lies in the red range 0 to 5, while character 7 lies outside it.
            .RichTextBox1.Select(0, 1)
            Assert.Equal(Color.Red.ToArgb(), .RichTextBox1.SelectionColor.ToArgb())
            .RichTextBox1.Select(7, 1)
            Assert.NotEqual(Color.Red.ToArgb(), .RichTextBox1.SelectionColor.ToArgb())

            .btnMode.PerformClick()
            Assert.Equal("explanation", .RichTextBox1.Text.TrimEnd())
            .btnMode.PerformClick()
            Assert.Equal("edited question", .RichTextBox1.Text.TrimEnd())
        End With
    End Sub

    <Fact>
    Public Sub ShowQuestion_ColoursColorTextsOnlyWhenXmlCheckIsOn()
        ' Pair 1 colours 首都 red; pair 2 has empty text and is skipped.
        Dim strIni As String = OpenFour("[COLOR]", "XMLCHECK=1", "COLOR1=#FF0000", "COLOR_TXT1=首都", "COLOR2=#0000FF", "COLOR_TXT2=")
        With Forms.Form1
            ' Row 1 is "フランスの首都は？", so 首都 must be red and the first character not.
            .DataGridView1.CurrentCell = .DataGridView1.Rows(1).Cells(1)
            .RichTextBox1.Select(.RichTextBox1.Text.IndexOf("首都"), 2)
            Assert.Equal(Color.Red.ToArgb(), .RichTextBox1.SelectionColor.ToArgb())
            .RichTextBox1.Select(0, 1)
            Assert.NotEqual(Color.Red.ToArgb(), .RichTextBox1.SelectionColor.ToArgb())

            ' Switching XMLCHECK off and rereading settings means the next question shows
            ' uncoloured.
            WindowsApplication1.comCls1.PutIni("COLOR", "XMLCHECK", "0", strIni)
            .iniSaiSetting()
            .DataGridView1.CurrentCell = .DataGridView1.Rows(0).Cells(1)
            .RichTextBox1.Select(.RichTextBox1.Text.IndexOf("首都"), 2)
            Assert.NotEqual(Color.Red.ToArgb(), .RichTextBox1.SelectionColor.ToArgb())
        End With
    End Sub

    <Fact>
    Public Sub Results_ShowRateTimesAndBreakdownForEachBunruiCheck()
        Dim strIni As String = OpenFour()
        ' Row 0 right, row 1 wrong, row 2 right and row 3 unanswered: 2 correct of 3 answered
        ' gives 66.7%, with 4 questions in all.
        Answer(0, Forms.Form1.Button1)
        Answer(1, Forms.Form1.Button1)
        Answer(2, Forms.Form1.Button3)

        ' BunruiCheck 0 prints totals and an empty breakdown, 1 breaks down by first category, 2
        ' by both and 3 by second only; 算数 shows 100.0 because unanswered row 3 does not count.
        Dim strText As String = Results(strIni, "0")
        Assert.Contains("正答率 ： 66.7% 正解数：2 (現：3 / 全：4 )", strText)
        Assert.Matches("総合解答時間 ： \d\d:\d\d:\d\d\r?\n平均解答時間 ： \d\d:\d\d:\d\d", strText)
        Assert.EndsWith("～内訳～", strText.TrimEnd())

        strText = Results(strIni, "1")
        Assert.Contains("地理 ：   50.0 ％", strText)
        Assert.Contains("算数 ：  100.0 ％", strText)
        strText = Results(strIni, "2")
        Assert.Contains("地理 ： 日本 ：  100.0 ％", strText)
        Assert.Contains("地理 ： 世界 ：    0.0 ％", strText)
        Assert.Contains("算数 ： 計算 ：  100.0 ％", strText)
        strText = Results(strIni, "3")
        Assert.Contains("世界 ：    0.0 ％", strText)
        Assert.Contains("計算 ：  100.0 ％", strText)
        Assert.DoesNotContain("地理", strText)
    End Sub

    ''' <summary>
    ''' Writes a one-second 16-bit mono PCM file at 8000 Hz: 16000 data bytes, 8000 samples all
    ''' equal to intLevel.
    ''' </summary>
    Private Function WriteWav(strDir As String, strName As String, intLevel As Short) As String
        Dim strFile As String = Path.Combine(strDir, strName)
        Using objWriter As New BinaryWriter(File.Create(strFile))
            Dim intData As Integer = 16000
            ' The RIFF size is the 36 header bytes after it plus the data, i.e. file length minus
            ' 8.
            objWriter.Write(Text.Encoding.ASCII.GetBytes("RIFF")) : objWriter.Write(36 + intData)
            objWriter.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt ")) : objWriter.Write(16)
            ' Format 1 (PCM), 1 channel, 8000 samples per second and 16000 bytes per second, i.e.
            ' 8000 × 2.
            objWriter.Write(CShort(1)) : objWriter.Write(CShort(1)) : objWriter.Write(8000) : objWriter.Write(16000)
            ' Block align 2 bytes and 16 bits per sample.
            objWriter.Write(CShort(2)) : objWriter.Write(CShort(16))
            objWriter.Write(Text.Encoding.ASCII.GetBytes("data")) : objWriter.Write(intData)
            For intIdx As Integer = 1 To intData \ 2
                objWriter.Write(intLevel)
            Next
        End Using
        Return strFile
    End Function
End Class
