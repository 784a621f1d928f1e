' Builds a read-only results summary in RichTextBox1 when the form loads. Load first applies
' Form1's font setting, then appends the overall totals from loadB and, under a breakdown heading,
' the per-category correct rates from loadA. loadA's grouping mode comes from the BunruiCheck
' value in the ini file. Both functions obtain a fresh DataTable from Form1.DataGridView1 through
' comCls1.ConvTableFromDgv, so they use the grid as it is at load time.
Imports System.Data.DataTableExtensions
Imports System.Data
Imports System.Linq

Public Class Form4


    Private Sub Form4_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Form1.fontsetting(Me.RichTextBox1)

        '内訳
        Dim wCntMode As Integer


        RichTextBox1.Text = ""

        RichTextBox1.Text &= loadB()
        RichTextBox1.Text &= vbCrLf
        RichTextBox1.Text &= vbCrLf
        RichTextBox1.Text &= "～内訳～" & vbCrLf


        ' The default is 0, and any value other than 1, 2 or 3 makes loadA return an empty string,
        ' so only the heading appears.
        wCntMode = comCls1.GetIni("Default", "BunruiCheck", 0, comCls1.pstrIniFilePath)
        RichTextBox1.Text &= loadA(wCntMode)



    End Sub

#Region "関数　loadA"
    ''' <summary>
    ''' Mode 1 groups rows by column 4, mode 3 by column 5, and mode 2 by the pair of columns 4 and
    ''' 5. Each rate is the count of "○" rows in column 2 times 100, divided by the count of "○" or
    ''' "×" rows in the same group. Rows with any other mark are ignored.
    ''' </summary>
    Private Function loadA(ByVal intCheckMode As Integer) As String
        Dim strA As String = ""

        Select Case intCheckMode
            Case 1, 2, 3
                'OK
            Case Else
                Return ""
        End Select


        'データテーブル作成
        Dim pDt As DataTable = comCls1.ConvTableFromDgv(Form1.DataGridView1)
        ' qres is typed Object, so the loop reads Bun, BunA and ritu through late binding.
        Dim qres = Nothing
        Select Case intCheckMode
            Case 1, 3
                '分野ごと
                Dim ch_I As Integer
                If intCheckMode = 1 Then
                    ch_I = 4
                ElseIf intCheckMode = 3 Then
                    ch_I = 5
                End If


                ' The Group Join with DefaultIfEmpty keeps groups that have no "○" and gives them
                ' 0. For example, 3 "○" and 1 "×" give 3*100/4 = 75. The divisor is never zero,
                ' because each group comes from at least one counted row.
                qres = From row In pDt _
                    Let Bun = row(ch_I), _
                        Maru = row(2) _
                    Where Maru = "○" Or Maru = "×" _
                    Group By Bun Into kensu = Count() _
                    Select Bun, kensu _
                    Group Join row2 In (From row2 In pDt _
                           Let Bun = row2(ch_I), _
                               Maru = row2(2) _
                           Where Maru = "○" _
                           Group By Bun Into kensu3 = Count() _
                           Select Bun, kensu3) _
                         On Bun Equals row2.Bun Into MaruGroup = Group _
                    From row2 In MaruGroup.DefaultIfEmpty() _
                    Select Bun, ritu = (If(row2 Is Nothing, 0, row2.kensu3) * 100 / kensu)
            Case 2
                '分野-書籍ごと

                Dim ch_I As Integer = 4
                Dim ch_A As Integer = 5

                qres = From row In pDt _
                    Let Bun = row(ch_I), BunA = row(ch_A), Maru = row(2) _
                    Where Maru = "○" Or Maru = "×" _
                    Group By Bun, BunA Into kensu = Count() _
                    Select Bun, BunA, kensu _
                    Group Join row2 In (From row2 In pDt _
                           Let Bun = row2(ch_I), BunA = row2(ch_A), Maru = row2(2) _
                           Where Maru = "○" _
                           Group By Bun, BunA Into kensu3 = Count() _
                           Select Bun, BunA, kensu3) _
                         On Bun Equals row2.Bun And BunA Equals row2.BunA Into MaruGroup = Group _
                    From row2 In MaruGroup.DefaultIfEmpty() _
                    Select Bun, BunA, ritu = (If(row2 Is Nothing, 0, row2.kensu3) * 100 / kensu)

        End Select


        Dim strRow As String
        For Each row In qres

            Dim w1 As String
            Dim w2 As String = ""
            Dim res1 As Double = 0


            strRow = ""
            ' The rate is turned into text and cut to 5 characters before parsing. For example,
            ' 66.666… becomes "66.66", which prints as "  66.7".
            w1 = row.ritu


            If w1.Length > 5 Then
                w1 = w1.Substring(0, 5)
            End If

            If Double.TryParse(w1, res1) Then
                w2 = Format(res1, "0.0").PadLeft(6, " ")

            Else
                ' Text that cannot be parsed prints as "   0.0".
                w2 = Format(0, "0.0").PadLeft(6, " ")
            End If

            If row Is DBNull.Value Then

            Else
                Select Case intCheckMode
                    Case 1, 3
                        strRow = row.Bun & " ： " & w2 & " ％ "
                        strA &= strRow & vbCrLf
                    Case 2
                        strRow = row.Bun & " ： " & row.BunA & " ： " & w2 & " ％ "
                        strA &= strRow & vbCrLf
                End Select

            End If

        Next


        Return strA

    End Function

#End Region

#Region "関数　loadB"

    Private Function loadB() As String
        Dim strA As String = ""


        'データテーブル作成
        Dim pDt As DataTable = comCls1.ConvTableFromDgv(Form1.DataGridView1)


        Dim intCnt As Integer
        Dim intCnt_All As Integer
        Dim intCnt_Maru As Integer
        ' These count answered questions (Ans not "-"), all questions (Que not empty) and correct
        ' answers (Sei "○").
        intCnt = comCls1.getCntMondai("Ans <> '-' ", pDt)
        intCnt_All = comCls1.getCntMondai("Que <> '' ", pDt)
        intCnt_Maru = comCls1.getCntMondai("Sei = '○' ", pDt)


        '時間計算
        Dim w_kouT As String = Form1.dtp4.GetTimeText.Replace("全:", "").Trim
        Dim w_heiT As String = w_kouT
        Dim w_taishouT As Date = Date.Parse(w_kouT)
        Dim w_heikinT As TimeSpan
        Dim w_Hour As Integer
        Dim w_Minute As Integer
        Dim w_Second As Integer

        '問題数0の場合は抜ける
        If intCnt = 0 Then Return ""

        '平均時間仮定
        w_heikinT = New TimeSpan(CInt(w_taishouT.ToString("HH")), CInt(w_taishouT.ToString("mm")), CInt(w_taishouT.ToString("ss")))
        ' The average is rounded to whole seconds. For example, 00:10:05 is 605 seconds; over 4
        ' answers that is 151.25, which becomes 151, shown as 00:02:31.
        w_heikinT = New TimeSpan(0, 0, CInt(Format(w_heikinT.TotalSeconds / intCnt, "00")))

        w_Hour = w_heikinT.Hours
        w_Minute = w_heikinT.Minutes
        w_Second = w_heikinT.Seconds
        w_heiT = w_Hour.ToString.PadLeft(2, "0") & ":" & w_Minute.ToString.PadLeft(2, "0") & ":" & w_Second.ToString.PadLeft(2, "0")


        ' The completion message appears only when every question has been answered.
        If intCnt = intCnt_All Then strA &= "全問解答終了。お疲れ様でした"


        strA &= vbCrLf & vbCrLf
        ' The correct rate uses the answered count as its base, not the total. For example, 3
        ' correct out of 4 answered gives 75.0.
        strA &= "正答率 ： " & Format((intCnt_Maru * 100) / intCnt, "0.0")
        strA &= "% 正解数：" & intCnt_Maru & " (現：" & intCnt & " / 全：" & intCnt_All & " )"
        strA &= vbCrLf & "総合解答時間 ： " & w_kouT
        strA &= vbCrLf & "平均解答時間 ： " & w_heiT


        Return strA
    End Function
#End Region


    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()

    End Sub
End Class
