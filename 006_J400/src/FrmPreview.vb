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
        If (Me.Height - 70) >= 0 Then
            ' The viewer follows the form's outer size minus fixed margins, e.g. a 600-high form
            ' gives a 574-high viewer.
            ARViewer1.Height = Me.Height - 26
        End If
        If (Me.Width - 23) >= 0 Then
            ARViewer1.Width = Me.Width - 7
        End If
    End Sub

    '***************************************************************************
    Private Sub ARViewer1_Load(sender As Object, e As EventArgs) Handles ARViewer1.Load

    End Sub

End Class
