' GrapeCity ActiveReports の印刷（PrintExtension.Print）の代替。
' このプロジェクト用に書いたもので、ベンダーのコードではない。
' この環境にはプリンターが無いので、印刷の代わりに各ページを PNG 画像にして、プログラムのある
' フォルダーの print\ に書く。ファイル名は印刷した日時とページ番号で、前の印刷を上書きしない。
Namespace GrapeCity.ActiveReports

    Public NotInheritable Class PrintExtension

        ''' <summary>全ページを print\yyyyMMdd_HHmmss_fff_p001.png ... に書く。ダイアログ等の指定は受け取るだけ</summary>
        Public Shared Function Print(sectionDocument As Document.SectionDocument, showPrintDialog As Boolean, showPrintProgressDialog As Boolean, usePrintingThread As Boolean) As Boolean
            Dim folder As String = IO.Path.Combine(Application.StartupPath, "print")
            Dim name As String = Now.ToString("yyyyMMdd_HHmmss_fff")
            Dim n As Integer = 1
            Dim i As Integer

            IO.Directory.CreateDirectory(folder)
            ' 同じ名前が既にあれば _2, _3 ... を付ける
            Do While IO.File.Exists(IO.Path.Combine(folder, name & "_p001.png"))
                n += 1
                name = Now.ToString("yyyyMMdd_HHmmss_fff") & "_" & n
            Loop
            For i = 0 To sectionDocument.Pages.Count - 1
                Using bmp As Bitmap = sectionDocument.Pages(i).Render(150)
                    bmp.Save(IO.Path.Combine(folder, name & "_p" & (i + 1).ToString("000") & ".png"), Imaging.ImageFormat.Png)
                End Using
            Next
            ' This is always True, unlike ActiveReports, where the result tells whether the
            ' document went to the printer.
            Return True
        End Function

    End Class

End Namespace
