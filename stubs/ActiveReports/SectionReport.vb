' GrapeCity ActiveReports のセクションレポート（SectionReport）の代替。
' このプロジェクト用に書いたもので、ベンダーのコードではない。
' Run は ReportStart の後、DataSource（データリーダー）を1行ずつ読み、行を読むたびに全セクションの
' DataField のあるコントロールへ値を入れてから、グループヘッダー／フッター（グループの列の値が
' 変わったとき）と明細を順にページへ置く。ページの始めに PageStart とページヘッダー、終わりに
' ページフッターと PageEnd。表示中のコントロールの文字と線が Document のページに残る。

Namespace GrapeCity.ActiveReports

    Public Class SectionReport
        Inherits ComponentModel.Component
        Implements ComponentModel.ISupportInitialize

        Public Class FetchEventArgs
            Inherits EventArgs
            ' 読む行がもう無いとき True
            Public Property EOF As Boolean
        End Class

        Public Delegate Sub FetchEventHandler(sender As Object, eArgs As FetchEventArgs)

        Public Event ReportStart As EventHandler
        Public Event ReportEnd As EventHandler
        Public Event PageStart As EventHandler
        Public Event PageEnd As EventHandler
        Public Event FetchData As FetchEventHandler

        ' 並べた順がページ上の順（ページヘッダー、グループヘッダー、明細、グループフッター、ページフッター）
        Public ReadOnly Property Sections As New List(Of SectionReportModel.Section)
        Public ReadOnly Property StyleSheet As New List(Of DDCssLib.StyleSheetRule)
        Public ReadOnly Property PageSettings As New Global.GrapeCity.ActiveReports.Document.Section.PageSettings
        Public Property MasterReport As Boolean
        Public Property PrintWidth As Single
        Public Property ScriptLanguage As String
        ' IDataReader（OleDbDataReader）。Nothing なら明細なし
        Public Property DataSource As Object
        Public ReadOnly Property Document As New Global.GrapeCity.ActiveReports.Document.SectionDocument

        ' 組版中の状態
        Private m_header As SectionReportModel.Section
        Private m_footer As SectionReportModel.Section
        Private m_page As Page
        Private m_y As Single
        Private m_bodyTop As Single
        Private m_bodyBottom As Single
        Private m_normal As String

        ''' <summary>レポートを作り Document にページを並べる。syncDocument は受け取るだけ</summary>
        Public Sub Run(Optional syncDocument As Boolean = True)
            Dim heads As New List(Of SectionReportModel.GroupHeader)
            Dim foots As New List(Of SectionReportModel.Section)
            Dim detail As SectionReportModel.Section = Nothing
            Dim reader As IDataReader
            Dim keys() As String
            Dim prevKeys() As String = Nothing
            Dim brk As Integer
            Dim i As Integer

            Document.Pages.Clear()
            m_page = Nothing
            RaiseEvent ReportStart(Me, EventArgs.Empty)

            m_normal = ""
            For Each r As DDCssLib.StyleSheetRule In StyleSheet
                If r.Name = "Normal" Then m_normal = r.Css
            Next
            m_header = Nothing
            m_footer = Nothing
            For Each s As SectionReportModel.Section In Sections
                If TypeOf s Is SectionReportModel.PageHeader Then m_header = s
                If TypeOf s Is SectionReportModel.PageFooter Then m_footer = s
                If TypeOf s Is SectionReportModel.Detail Then detail = s
                If TypeOf s Is SectionReportModel.GroupHeader Then heads.Add(CType(s, SectionReportModel.GroupHeader))
                ' フッターは内側から並んでいるので、外側を先頭にする
                If TypeOf s Is SectionReportModel.GroupFooter Then foots.Insert(0, s)
            Next

            reader = TryCast(DataSource, IDataReader)
            Do
                Dim fe As New FetchEventArgs
                fe.EOF = reader Is Nothing OrElse Not reader.Read()
                RaiseEvent FetchData(Me, fe)
                If fe.EOF Then Exit Do

                ' 読んだ行の値を、見えないものも含めて全セクションのコントロールへ入れる。
                ' リーダーはこの行のまま各セクションの Format が走る
                For Each s As SectionReportModel.Section In Sections
                    For Each c As SectionReportModel.ARControl In s.Controls
                        If TypeOf c Is SectionReportModel.TextBox Then
                            Dim t As SectionReportModel.TextBox = CType(c, SectionReportModel.TextBox)
                            If t.DataField <> "" Then t.Text = FieldText(reader(t.DataField), t.OutputFormat)
                        ElseIf TypeOf c Is SectionReportModel.Label Then
                            Dim l As SectionReportModel.Label = CType(c, SectionReportModel.Label)
                            If l.DataField <> "" Then l.Text = FieldText(reader(l.DataField), "")
                        End If
                    Next
                Next

                ' いちばん外側で値が変わったグループ。内側のグループも一緒に切り替わる
                ReDim keys(heads.Count - 1)
                brk = heads.Count
                For i = 0 To heads.Count - 1
                    If heads(i).DataField <> "" Then keys(i) = Convert.ToString(reader(heads(i).DataField))
                    If brk = heads.Count AndAlso (prevKeys Is Nothing OrElse keys(i) <> prevKeys(i)) Then brk = i
                Next
                If prevKeys IsNot Nothing Then
                    For i = foots.Count - 1 To brk Step -1
                        Place(foots(i))
                    Next
                End If
                For i = brk To heads.Count - 1
                    Place(heads(i))
                Next
                Place(detail)
                prevKeys = keys
            Loop

            If prevKeys IsNot Nothing Then
                For i = foots.Count - 1 To 0 Step -1
                    Place(foots(i))
                Next
            End If
            If m_page IsNot Nothing Then EndPage()

            ' 総ページ数は最後に分かる
            For Each p As Page In Document.Pages
                For Each t As PageText In p.Texts
                    t.Text = t.Text.Replace("{PageCount}", Document.Pages.Count.ToString())
                Next
            Next

            RaiseEvent ReportEnd(Me, EventArgs.Empty)
        End Sub

        ''' <summary>列の値を印字する文字にする。NULL は ""、数値には OutputFormat を当てる</summary>
        Private Shared Function FieldText(v As Object, fmt As String) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            ' Only numbers get OutputFormat; a date column goes through Convert.ToString with its
            ' format ignored, unlike ActiveReports, which applies OutputFormat to dates as well.
            If fmt <> "" AndAlso TypeOf v Is IFormattable AndAlso IsNumeric(v) Then
                Return CType(v, IFormattable).ToString(fmt, Nothing)
            End If
            Return Convert.ToString(v)
        End Function

        ''' <summary>セクションを1つページに置く。入らなければ改ページしてから置く</summary>
        Private Sub Place(s As SectionReportModel.Section)
            If s Is Nothing Then Exit Sub
            If m_page Is Nothing Then StartPage()
            s.RaiseFormat()
            If m_y > m_bodyTop AndAlso m_y + s.Height > m_bodyBottom Then
                EndPage()
                StartPage()
            End If
            Draw(s)
            s.RaiseAfterPrint()
            If s.NewPage = SectionReportModel.NewPage.After Then EndPage()
        End Sub

        Private Sub StartPage()
            Dim w As Single = PageSettings.PaperWidth
            Dim h As Single = PageSettings.PaperHeight
            ' Only A4 gets its own size; any other PaperKind falls back to PaperWidth and
            ' PaperHeight, unlike ActiveReports, which takes the size of the named paper.
            If PageSettings.PaperKind = Drawing.Printing.PaperKind.A4 Then
                w = 8.2677F
                h = 11.6929F
            End If
            If PageSettings.Orientation = PageOrientation.Landscape Then
                Dim x As Single = w
                w = h
                h = x
            End If
            m_page = New Page With {.Width = w, .Height = h}
            Document.Pages.Add(m_page)
            m_y = PageSettings.Margins.Top
            m_bodyBottom = h - PageSettings.Margins.Bottom - If(m_footer Is Nothing, 0, m_footer.Height)

            RaiseEvent PageStart(Me, EventArgs.Empty)
            If m_header IsNot Nothing Then
                m_header.RaiseFormat()
                Draw(m_header)
            End If
            m_bodyTop = m_y
        End Sub

        ''' <summary>ページフッターを置いてページを閉じる。ページヘッダーの AfterPrint はページの終わりに起こす</summary>
        Private Sub EndPage()
            If m_footer IsNot Nothing Then
                m_footer.RaiseFormat()
                m_y = m_page.Height - PageSettings.Margins.Bottom - m_footer.Height
                Draw(m_footer)
                m_footer.RaiseAfterPrint()
            End If
            If m_header IsNot Nothing Then m_header.RaiseAfterPrint()
            RaiseEvent PageEnd(Me, EventArgs.Empty)
            m_page = Nothing
        End Sub

        ''' <summary>表示中のコントロールの文字と線を今の位置に写し、位置をセクションの高さだけ進める</summary>
        Private Sub Draw(s As SectionReportModel.Section)
            Dim x As Single = PageSettings.Margins.Left
            If s.Height <= 0 Then Exit Sub
            For Each c As SectionReportModel.ARControl In s.Controls
                If Not c.Visible Then Continue For
                If TypeOf c Is SectionReportModel.Line Then
                    Dim l As SectionReportModel.Line = CType(c, SectionReportModel.Line)
                    m_page.Lines.Add(New PageLine With {.X1 = x + l.X1, .Y1 = m_y + l.Y1, .X2 = x + l.X2, .Y2 = m_y + l.Y2, .LineWeight = l.LineWeight})
                Else
                    Dim text As String = ""
                    Dim style As String = ""
                    If TypeOf c Is SectionReportModel.Label Then
                        text = CType(c, SectionReportModel.Label).Text
                        style = CType(c, SectionReportModel.Label).Style
                    ElseIf TypeOf c Is SectionReportModel.TextBox Then
                        text = CType(c, SectionReportModel.TextBox).Text
                        style = CType(c, SectionReportModel.TextBox).Style
                    ElseIf TypeOf c Is SectionReportModel.ReportInfo Then
                        ' Only {PageNumber} is filled here, and {PageCount} is filled when Run
                        ' ends; other ReportInfo fields such as {RunDateTime} stay as written,
                        ' unlike ActiveReports.
                        text = CType(c, SectionReportModel.ReportInfo).FormatString.Replace("{PageNumber}", Document.Pages.Count.ToString())
                        style = CType(c, SectionReportModel.ReportInfo).Style
                    End If
                    m_page.Texts.Add(New PageText With {.Text = text, .Left = x + c.Left, .Top = m_y + c.Top, .Width = c.Width, .Height = c.Height, .Style = m_normal & ";" & style})
                End If
            Next
            m_y += s.Height
        End Sub

        Private Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
