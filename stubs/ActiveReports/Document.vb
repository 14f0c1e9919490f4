' GrapeCity ActiveReports の出来上がった文書（SectionDocument）、ページ、用紙設定の代替。
' このプロジェクト用に書いたもので、ベンダーのコードではない。
' ページは印字する文字と線を用紙上の位置（インチ）で持ち、Render で画像に描く。
Namespace GrapeCity.ActiveReports.Document

    Public Class SectionDocument
        Public ReadOnly Property Pages As New List(Of Section.Page)
    End Class

End Namespace

Namespace GrapeCity.ActiveReports.Document.Section

    Public Enum PageOrientation
        Portrait
        Landscape
    End Enum

    Public Class Margins
        Public Property Left As Single
        Public Property Right As Single
        Public Property Top As Single
        Public Property Bottom As Single
    End Class

    Public Class PageSettings
        ' A4 のときは A4 の大きさ、ほかは PaperWidth / PaperHeight（インチ）を使う
        Public Property PaperKind As System.Drawing.Printing.PaperKind
        Public Property Orientation As PageOrientation
        Public ReadOnly Property Margins As New Margins
        Public Property PaperHeight As Single = 11
        Public Property PaperWidth As Single = 8.5
    End Class

    ''' <summary>ページ上の文字1つ。位置と大きさは用紙の左上からのインチ、Style は CSS 風の書式</summary>
    Public Class PageText
        Public Property Text As String
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property Style As String
    End Class

    ''' <summary>ページ上の線1本（インチ）</summary>
    Public Class PageLine
        Public Property X1 As Single
        Public Property Y1 As Single
        Public Property X2 As Single
        Public Property Y2 As Single
        Public Property LineWeight As Single
    End Class

    Public Class Page
        ' 用紙の幅と高さ（インチ）
        Public Property Width As Single
        Public Property Height As Single
        Public ReadOnly Property Texts As New List(Of PageText)
        Public ReadOnly Property Lines As New List(Of PageLine)

        ''' <summary>ページを白い用紙の画像に描く。dpi は1インチあたりの画素数</summary>
        Public Function Render(dpi As Single) As Bitmap
            Dim bmp As New Bitmap(CInt(Width * dpi), CInt(Height * dpi))
            bmp.SetResolution(dpi, dpi)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.White)
                g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
                ' インチを画素に直して描く（線の太さ 1 は 1/96 インチ）
                For Each l As PageLine In Lines
                    Using p As New Pen(Color.Black, l.LineWeight * dpi / 96)
                        g.DrawLine(p, l.X1 * dpi, l.Y1 * dpi, l.X2 * dpi, l.Y2 * dpi)
                    End Using
                Next
                For Each t As PageText In Texts
                    DrawText(g, t, dpi)
                Next
            End Using
            Return bmp
        End Function

        Private Shared Sub DrawText(g As Graphics, t As PageText, dpi As Single)
            Dim family As String = "MS UI Gothic"
            Dim size As Single = 10
            Dim bold As Boolean = False
            Dim sf As New StringFormat
            ' 後に書いたものが勝つ（先頭に "Normal" 規則、続いてコントロールの Style）
            For Each part As String In t.Style.Split(";"c)
                Dim i As Integer = part.IndexOf(":"c)
                If i < 0 Then Continue For
                Dim v As String = part.Substring(i + 1).Trim()
                ' Only these five keys are read; others such as color or font-style are ignored
                ' and text is always drawn black, unlike ActiveReports, which honours them.
                Select Case part.Substring(0, i).Trim().ToLower()
                    Case "font-family" : family = v
                    Case "font-size" : size = CSng(Val(v))
                    Case "font-weight" : bold = (v = "bold")
                    Case "text-align"
                        sf.Alignment = If(v = "center", StringAlignment.Center, If(v = "right", StringAlignment.Far, StringAlignment.Near))
                    Case "vertical-align"
                        sf.LineAlignment = If(v = "middle", StringAlignment.Center, If(v = "bottom", StringAlignment.Far, StringAlignment.Near))
                End Select
            Next
            ' 無い書体は GDI+ が代わりの書体で描く（日本語は fontconfig が CJK 書体を選ぶ）
            Using f As New Font(family, If(size > 0, size, 10) * dpi / 72, If(bold, FontStyle.Bold, FontStyle.Regular), GraphicsUnit.Pixel)
                Dim r As New RectangleF(t.Left * dpi, t.Top * dpi, t.Width * dpi, t.Height * dpi)
                Dim lh As Single = f.GetHeight(g)
                ' 1行しか入らない枠（1.5行に満たない高さ）は折り返さずにその行に描き、枠の端で切る。
                ' 1行より低い枠は、縦の揃えを保ったまま1行の高さに広げる（文字が切れないように）
                If r.Height < 1.5 * lh Then sf.FormatFlags = StringFormatFlags.NoWrap
                If r.Height < lh Then
                    If sf.LineAlignment = StringAlignment.Far Then r.Y -= lh - r.Height
                    If sf.LineAlignment = StringAlignment.Center Then r.Y -= (lh - r.Height) / 2
                    r.Height = lh
                End If
                g.DrawString(t.Text, f, Brushes.Black, r, sf)
            End Using
            sf.Dispose()
        End Sub
    End Class

End Namespace
