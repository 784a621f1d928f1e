Imports System.IO

''' <summary>起動、一覧画面、setting.ini の読み書き</summary>
Public Class StartTests
    <Fact>
    Public Sub Start_MainWindowOpensWithListBoxButtonsAndStatus()
        ' 利用者と同じく mono で exe を起動し、X の窓の木に主画面と子コントロールが出るのを待つ
        Dim psi As New ProcessStartInfo("mono", "WindowsApplication1.exe") With {
            .UseShellExecute = False, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory}
        ' Runs the built program as its own process, as a user would.
        Using objApp As Process = Process.Start(psi)
            Try
                Dim strTree As String = ""
                ' Polls up to 60 times every 500 ms, 30 seconds in all, until 記録 appears among the
                ' window names.
                For intTry As Integer = 1 To 60
                    Threading.Thread.Sleep(500)
                    Dim objInfo As New ProcessStartInfo("xwininfo", "-root -tree") With {.UseShellExecute = False, .RedirectStandardOutput = True}
                    Using objX As Process = Process.Start(objInfo)
                        strTree = objX.StandardOutput.ReadToEnd()
                        objX.WaitForExit()
                    End Using
                    If strTree.Contains("""記録""") Then Exit For
                Next
                ' The program must still be running when the controls are checked.
                Assert.False(objApp.HasExited)
                For Each strName As String In {"問題集", "1", "2", "3", "4", "5", "問題/解説", "記録"}
                    Assert.Contains("""" & strName & """", strTree)
                Next
            Finally
                ' Killed in Finally so the program does not outlive the test when an assertion
                ' fails.
                objApp.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ListWindow_HidesInsteadOfClosingAndKeepsBank()
        OpenThreeCsv()
        Forms.Form1.一覧ToolStripMenuItem.PerformClick()
        Assert.True(Forms.Form2.Visible)
        ' Close hides the list window without disposing it, so the three bank rows remain.
        Forms.Form2.Close()
        Assert.False(Forms.Form2.Visible)
        Assert.False(Forms.Form2.IsDisposed)
        Assert.Equal(3, Forms.Form2.DataGridView1.Rows.Count)
    End Sub

    <Fact>
    Public Sub Ini_ReadsDefaultsAndWritesSectionsAndKeys()
        Dim strIni As String = Path.Combine(NewDir(), "setting.ini")
        Dim strMissing As String = Path.Combine(NewDir(), "none.ini")
        ' A missing file gives the default value.
        Assert.Equal("既定", WindowsApplication1.comCls1.GetIni("A", "k", "既定", strMissing))

        WindowsApplication1.comCls1.PutIni("A", "k", "値", strIni)
        WindowsApplication1.comCls1.PutIni("B", "k", "b", strIni)
        WindowsApplication1.comCls1.PutIni("A", "k2", "2", strIni)
        WindowsApplication1.comCls1.PutIni("A", "k", "新しい値", strIni)
        ' Updating a key replaces it in place, a new key goes at the end of its section, and a new
        ' section goes at the end of the file.
        Assert.Equal({"[A]", "k=新しい値", "k2=2", "[B]", "k=b"}, File.ReadAllLines(strIni))
        ' Section and key lookups ignore case.
        Assert.Equal("新しい値", WindowsApplication1.comCls1.GetIni("a", "K", "", strIni))
        ' The numeric default 0 comes back as "0".
        Assert.Equal("0", WindowsApplication1.comCls1.GetIni("B", "k2", 0, strIni))
        Assert.Equal("", WindowsApplication1.comCls1.GetIni("C", "k", "", strIni))

        ' 255 文字のバッファに入るのは 254 文字まで
        WindowsApplication1.comCls1.PutIni("A", "long", New String("x"c, 300), strIni)
        Assert.Equal(254, WindowsApplication1.comCls1.GetIni("A", "long", "", strIni).Length)
    End Sub
End Class
