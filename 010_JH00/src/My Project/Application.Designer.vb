Namespace My

    'プログラムの開始：会員情報を読み、相手先一覧をメイン フォームとして起動します。
    '（メニューが渡す引数 "2"・"3" で選ぶ相手先の設定画面はこのソースにはありません。）
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>
        Protected Overrides Sub OnCreateMainForm()
            Dim intI As Integer

            '会員情報を取得する
            objKaiinn = New clsKaiinn
            objKamoku = New clsKamoku
            intI = commonApp.fnApp_GetKaiinnInfo("", "")
            If intI = 1 Then
                MessageBox.Show("会員情報がありません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End
            ElseIf intI <> 0 Then
                End
            End If

            Me.MainForm = Global.JH00.frmAllAitesaki
        End Sub
    End Class
End Namespace
