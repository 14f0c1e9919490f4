'メニュー（MenuK_6.exe）
Public Class MenuKTests

    Private Shared Function Pixel(img As Image) As Color
        ' One pixel at (5, 5) serves as a fingerprint, so two images count as equal when that
        ' pixel matches.
        Return CType(img, Bitmap).GetPixel(5, 5)
    End Function

    <Fact>
    Public Sub メニューが開きボタンの画像が押下と解放で切り替わる()
        OnUiThread(
            Sub()
                Dim frm = DefaultForm(GetType(MenuK.frmMenuK).Assembly, "frmMenuK")
                ShowForm(frm)
                Assert.Equal("青色会計ソフトVer6.0", frm.Text)
                Dim il1 = CType(Field(frm, "ImageList1"), ImageList)
                Dim il2 = CType(Field(frm, "ImageList2"), ImageList)
                Assert.Equal(12, il1.Images.Count)

                ' Left button, one click, at (1, 1); the same arguments are reused for the
                ' release.
                Dim down As New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)
                ' Each tuple is a button field, the ImageList1 index expected while pressed, and
                ' the index expected after release. For example, cmdSiwake shows image 3 when
                ' pressed and image 0 when released.
                Dim cases = {("cmdSiwake", 3, 0), ("cmdUrikakecyou", 4, 1), ("cmdDataFukkyuu", 8, 9), ("cmdHojyoSettei", 5, 2)}
                For Each c In cases
                    Dim btn = CType(Field(frm, c.Item1), Button)
                    Raise(btn, "OnMouseDown", down)
                    Assert.Equal(Pixel(il1.Images(c.Item2)), Pixel(btn.Image))
                    Raise(btn, "OnMouseUp", down)
                    Assert.Equal(Pixel(il1.Images(c.Item3)), Pixel(btn.Image))
                Next
                Dim cmdEnd = CType(Field(frm, "cmdEnd"), Button)
                Raise(cmdEnd, "OnMouseDown", down)
                ' The end button takes its pressed image from the second image list, at index 1.
                Assert.Equal(Pixel(il2.Images(1)), Pixel(cmdEnd.Image))
                frm.Dispose()
            End Sub)
    End Sub

    '/proc の起動行に exe の名前を含むプロセス（Mono で起動した exe の ProcessName は mono-sgen になる）
    Private Shared Function Running(exe As String) As List(Of Integer)
        ' Matching on the command line instead of ProcessName finds programs started through Mono.
        Return Diagnostics.Process.GetProcesses().Where(Function(p) CommandLine(p.Id).Contains(exe)).Select(Function(p) p.Id).ToList()
    End Function

    Private Shared Function CommandLine(id As Integer) As String
        Try
            ' /proc cmdline separates arguments with NUL characters, and Contains still finds the
            ' exe name inside it.
            Return IO.File.ReadAllText("/proc/" & id & "/cmdline")
        Catch ex As IO.IOException
            Return ""   '調べる間に終わったプロセス
        End Try
    End Function

    <Fact>
    Public Sub 貸借対照表ボタンがJ700を起動する()
        NewDatabase()
        Exec("INSERT INTO MST_KAIINN (KAIINN_NO,KAIINN_SNO,KAIINN_OUT,KAIINN_NEN,KAIINN_KISYUBI) VALUES (123,1,1,2024,101)")
        ' Snapshot of processes already running, so an older J700 is not mistaken for the one the
        ' button starts.
        Dim before = Running("J700_6.exe")
        Dim started As Integer = 0
        'メニューは WaitForExit で待つので、起動したプロセスは別スレッドで見つけて終わらせる
        Dim watcher As New Threading.Thread(Sub()
                                                 Dim limit = Now.AddSeconds(30)
                                                 ' Polls every 100 ms for up to 30 seconds.
                                                 ' FirstOrDefault gives 0 while no new process
                                                 ' exists, which keeps the loop going.
                                                 Do While started = 0 AndAlso Now < limit
                                                     started = Running("J700_6.exe").Except(before).FirstOrDefault()
                                                     Threading.Thread.Sleep(100)
                                                 Loop
                                                 ' Killing the started program lets the menu's wait
                                                 ' return, so the UI-thread action can finish.
                                                 If started <> 0 Then Diagnostics.Process.GetProcessById(started).Kill()
                                             End Sub)
        watcher.Start()
        OnUiThread(
            Sub()
                Dim frm = DefaultForm(GetType(MenuK.frmMenuK).Assembly, "frmMenuK")
                ShowForm(frm)
                CType(Field(frm, "cmdTaisyakuTaisyouhyou"), Button).PerformClick()
                frm.Dispose()
            End Sub)
        ' Joining first makes started final before it is asserted, since the watcher thread writes
        ' it.
        watcher.Join()
        Assert.NotEqual(0, started)
    End Sub

End Class
