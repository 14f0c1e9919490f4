Imports GrapeCity.ActiveReports

Public Class FrmPreview

    '***************************************************************************
    Private Sub FrmPreview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'フォームの初期の表示位置を設定
        Left = CInt((Screen.PrimaryScreen.Bounds.Width - Width) / 2)
        Top = CInt((Screen.PrimaryScreen.Bounds.Height - Height) / 2)
        ' Centring happens before maximizing, so restoring the window returns it to the centred
        ' position.
        WindowState = FormWindowState.Maximized
    End Sub

    '***************************************************************************
    Private Sub FrmPreview_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        'リサイズ時にプレビュー画面もリサイズ
        If (Me.ClientSize.Height - 9) >= 0 Then
            ' The viewer fills the client area less the designer's margins (3 above and 6 below, 5
            ' left and 4 right), e.g. a 600-high client area gives a 591-high viewer.
            ARViewer1.Height = Me.ClientSize.Height - 9
        End If
        If (Me.ClientSize.Width - 9) >= 0 Then
            ARViewer1.Width = Me.ClientSize.Width - 9
        End If
    End Sub

    '***************************************************************************
    Private Sub ARViewer1_Load(sender As Object, e As EventArgs) Handles ARViewer1.Load

    End Sub

End Class
