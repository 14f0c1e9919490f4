''' <summary>
''' Serves as the main menu window. Each button click, or the F4 key, starts a separate executable,
''' sometimes passing a one-character argument that selects a mode. It then blocks until that
''' program exits and releases its Process object. Because every launcher waits on the UI thread,
''' the menu cannot respond while a child runs, so it opens only one child at a time. Load stops a
''' second copy of the menu from running. Shared mouse handlers swap button images to show presses.
''' </summary>
Public Class frmMenuK
    Dim flg As Boolean

    Private Sub cmdHojyoSettei_Click(sender As Object, e As EventArgs) Handles cmdHojyoSettei.Click
        Dim p As Process
        ' A bare file name like this is resolved from the current directory or the search path. If
        ' the file cannot be started, Process.Start throws, and no handler in this form catches
        ' it.
        p = Process.Start("J200_6.exe", "1")
        ' WaitForExit has no timeout, so this click handler, and with it the whole menu window,
        ' does not return until the child program ends.
        p.WaitForExit()
        p.Close()
        ' Close releases the process handle and Dispose finishes cleanup. Every launcher in this
        ' form repeats the same start, wait, close, dispose sequence.
        p.Dispose()
    End Sub

    Private Sub cmdSiwake_Click(sender As Object, e As EventArgs) Handles cmdSiwake.Click
        Dim p As Process
        p = Process.Start("J300_6.exe", "1")
        p.WaitForExit()
        p.Close()
        p.Dispose()
    End Sub

    Private Sub cmdGenkinSuitou_Click(sender As Object, e As EventArgs) Handles cmdGenkinSuitou.Click
        Dim p As Process
        p = Process.Start("J400_6.exe")
        p.WaitForExit()
        p.Close()
        p.Dispose()
    End Sub

    Private Sub cmdMotocyou_Click(sender As Object, e As EventArgs) Handles cmdMotocyou.Click
        Dim p As Process
        p = Process.Start("J500_6.exe")
        p.WaitForExit()
        p.Close()
        p.Dispose()
    End Sub

    Private Sub cmdSonekiKeisansyo_Click(sender As Object, e As EventArgs) Handles cmdSonekiKeisansyo.Click
        Dim p As Process
        p = Process.Start("J600_6.exe")
        p.WaitForExit()
        p.Close()
        p.Dispose()
    End Sub

    Private Sub cmdTaisyakuTaisyouhyou_Click(sender As Object, e As EventArgs) Handles cmdTaisyakuTaisyouhyou.Click
        Dim p As Process
        p = Process.Start("J700_6.exe")
        p.WaitForExit()
        p.Close()
        p.Dispose()
    End Sub

    Private Sub cmdTukibetuSyuusi_Click(sender As Object, e As EventArgs) Handles cmdTukibetuSyuusi.Click
        Dim p As Process
        p = Process.Start("J800_6.exe")
        p.WaitForExit()
        p.Close()
        p.Dispose()
    End Sub

    Private Sub cmdBakup_Click(sender As Object, e As EventArgs) Handles cmdBakup.Click
        Dim p As Process
        p = Process.Start("JB00_6.exe")
        p.WaitForExit()
        p.Close()
        p.Dispose()
    End Sub

    Private Sub cmdUriKaiGinkouAiteSetti_Click(sender As Object, e As EventArgs) Handles cmdUriKaiGinkouAiteSetti.Click
        Dim p As Process
        ' JH00_6.exe serves two buttons. The argument "2" here versus "3" in
        ' cmdFudousanAiteSettei_Click is the only difference between them.
        p = Process.Start("JH00_6.exe", "2")
        p.WaitForExit()
        p.Close()
        p.Dispose()
    End Sub

    Private Sub cmdFudousanAiteSettei_Click(sender As Object, e As EventArgs) Handles cmdFudousanAiteSettei.Click
        Dim p As Process
        p = Process.Start("JH00_6.exe", "3")
        p.WaitForExit()
        p.Close()
        p.Dispose()
    End Sub

    Private Sub cmdUrikakecyou_Click(sender As Object, e As EventArgs) Handles cmdUrikakecyou.Click
        Dim p As Process
        ' JI00_6.exe is shared by three buttons, told apart only by the arguments "0", "1" and "2"
        ' passed from this handler and the next two.
        p = Process.Start("JI00_6.exe", "0")
        p.WaitForExit()
        p.Close()
        p.Dispose()
    End Sub

    Private Sub cmdKaikakecyou_Click(sender As Object, e As EventArgs) Handles cmdKaikakecyou.Click
        Dim p As Process
        p = Process.Start("JI00_6.exe", "1")
        p.WaitForExit()
        p.Close()
        p.Dispose()
    End Sub

    Private Sub cmdGinkoucyou_Click(sender As Object, e As EventArgs) Handles cmdGinkoucyou.Click
        Dim p As Process
        p = Process.Start("JI00_6.exe", "2")
        p.WaitForExit()
        p.Close()
        p.Dispose()
    End Sub

    Private Sub cmdMail_Click(sender As Object, e As EventArgs)
        Dim p As Process
        p = Process.Start("J900_6.exe", "1")
        p.WaitForExit()
        p.Close()
        p.Dispose()
    End Sub

    Private Sub cmdDataFukkyuu_Click(sender As Object, e As EventArgs) Handles cmdDataFukkyuu.Click
        Dim p As Process
        p = Process.Start("JC00_6.exe")
        p.WaitForExit()
        p.Close()
        p.Dispose()
    End Sub

    Private Sub frmMenuK_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Only F4 is acted on and other keys pass through. Because Load sets KeyPreview, this
        ' still fires when a button has focus.
        If e.KeyCode = Keys.F4 Then
            Dim p As Process
            p = Process.Start("inputmoto_6.exe")
            p.WaitForExit()
            p.Close()
            p.Dispose()
        End If

    End Sub

    Private Sub frmMenuK_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    ''' <summary>
    ''' If another process shares this one's name, the count is at least two, because the current
    ''' process is counted too. The form then shows a warning, and End stops the program immediately
    ''' without normal form closing.
    ''' </summary>
    Private Sub frmMenuK_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "青色会計ソフトVer6.0"
        Me.KeyPreview = True

        '二重起動をチェックする
        If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
            'すでに起動していると判断する
            MessageBox.Show("アプリケーションは既に起動されています。", _
                            "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            'アプリケーションを終了する
            End
        End If

    End Sub


    ''' <summary>
    ''' Seven buttons share this handler. Sender is typed Object, so the Image assignment is late
    ''' bound and needs each sender to have an Image property. Index 3 is the pressed look, and
    ''' MouseUp restores index 0.
    ''' </summary>
    Private Sub cmdSiwake_MouseDown(sender As Object, e As MouseEventArgs) Handles cmdSiwake.MouseDown, cmdTukibetuSyuusi.MouseDown, cmdTaisyakuTaisyouhyou.MouseDown, cmdSonekiKeisansyo.MouseDown, cmdMotocyou.MouseDown, cmdGenkinSuitou.MouseDown, cmdBakup.MouseDown
        sender.Image = Me.ImageList1.Images(3)
    End Sub

    Private Sub cmdSiwake_MouseUp(sender As Object, e As MouseEventArgs) Handles cmdSiwake.MouseUp, cmdTukibetuSyuusi.MouseUp, cmdTaisyakuTaisyouhyou.MouseUp, cmdSonekiKeisansyo.MouseUp, cmdMotocyou.MouseUp, cmdGenkinSuitou.MouseUp, cmdBakup.MouseUp
        sender.Image = Me.ImageList1.Images(0)
    End Sub

    ''' <summary>
    ''' Six buttons use this pair, showing index 4 while pressed and index 1 on release.
    ''' </summary>
    Private Sub cmdUriKaiGinkouAiteSetti_MouseDown(sender As Object, e As MouseEventArgs) Handles cmdUriKaiGinkouAiteSetti.MouseDown, cmdFudousanAiteSettei.MouseDown, cmdUrikakecyou.MouseDown, cmdKaikakecyou.MouseDown, cmdGinkoucyou.MouseDown, cmdYatinsyuunyu.MouseDown
        sender.Image = Me.ImageList1.Images(4)
    End Sub

    Private Sub cmdUriKaiGinkouAiteSetti_MouseUp(sender As Object, e As MouseEventArgs) Handles cmdUriKaiGinkouAiteSetti.MouseUp, cmdFudousanAiteSettei.MouseUp, cmdUrikakecyou.MouseUp, cmdKaikakecyou.MouseUp, cmdGinkoucyou.MouseUp, cmdYatinsyuunyu.MouseUp
        sender.Image = Me.ImageList1.Images(1)
    End Sub

    ''' <summary>
    ''' This button uses its own image pair: 8 while pressed and 9 on release.
    ''' </summary>
    Private Sub cmdDataFukkyuu_MouseDown(sender As Object, e As MouseEventArgs) Handles cmdDataFukkyuu.MouseDown
        sender.Image = Me.ImageList1.Images(8)
    End Sub

    Private Sub cmdDataFukkyuu_MouseUp(sender As Object, e As MouseEventArgs) Handles cmdDataFukkyuu.MouseUp
        sender.Image = Me.ImageList1.Images(9)
    End Sub

    ''' <summary>
    ''' These two buttons pair pressed index 5 with released index 2.
    ''' </summary>
    Private Sub cmdHojyoSettei_MouseDown(sender As Object, e As MouseEventArgs) Handles cmdHojyoSettei.MouseDown, cmdCommandTouroku.MouseDown
        sender.Image = Me.ImageList1.Images(5)
    End Sub

    Private Sub cmdHojyoSettei_MouseUp(sender As Object, e As MouseEventArgs) Handles cmdHojyoSettei.MouseUp, cmdCommandTouroku.MouseUp
        sender.Image = Me.ImageList1.Images(2)
    End Sub

    Private Sub cmdYatinsyuunyu_Click(sender As Object, e As EventArgs) Handles cmdYatinsyuunyu.Click
        Dim p As Process
        p = Process.Start("JK00_6.exe")
        p.WaitForExit()
        p.Close()
        p.Dispose()
    End Sub

    ''' <summary>
    ''' Me.Close raises the form's closing events first. End then ends the process outright,
    ''' whatever other work is pending.
    ''' </summary>
    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click
        Me.Close()
        End
    End Sub

    ''' <summary>
    ''' The exit button draws from ImageList2, a separate list from the one the other buttons use.
    ''' </summary>
    Private Sub cmdEnd_MouseDown(sender As Object, e As MouseEventArgs) Handles cmdEnd.MouseDown
        Me.cmdEnd.Image = Me.ImageList2.Images(1)
    End Sub

    ''' <summary>
    ''' Takes no argument and blocks like the other launchers.
    ''' </summary>
    Private Sub cmdCommandTouroku_Click(sender As Object, e As EventArgs) Handles cmdCommandTouroku.Click
        Dim p As Process
        p = Process.Start("JQ00_6.exe")
        p.WaitForExit()
        p.Close()
        p.Dispose()
    End Sub
End Class
