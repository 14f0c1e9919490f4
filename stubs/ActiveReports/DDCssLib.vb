' GrapeCity ActiveReports の DDCssLib.StyleSheetRule（レポートのスタイルシート規則）の代替。
' このプロジェクト用に書いたもので、ベンダーのコードではない。
' 規則は名前と CSS 風の文字列を持つだけ。"Normal" が全コントロールの既定の書式になる。
Namespace DDCssLib

    Public Class StyleSheetRule

        Friend ReadOnly Css As String
        Friend ReadOnly Name As String

        Public Sub New(css As String, name As String)
            Me.Css = css
            Me.Name = name
        End Sub

        ' 親規則（"Normal"）の名前は受け取るだけで使わない
        Public Sub New(css As String, name As String, parentName As String)
            Me.New(css, name)
        End Sub

    End Class

End Namespace
