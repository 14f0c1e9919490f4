' GrapeCity ActiveReports のプレビュー画面（Viewer.Win.Viewer）の代替。
' このプロジェクト用に書いたもので、ベンダーのコードではない。
' 渡された Document のページを縦に並べてスクロールで見せる。上の「印刷」ボタンは
' PrintExtension.Print で印刷する。サイドバーは設定値を受け取るだけで表示しない。
Namespace GrapeCity.ActiveReports.Viewer.Win

    Public Class Viewer
        Inherits UserControl

        Private ReadOnly m_tools As New ToolStrip
        Private ReadOnly m_pages As New FlowLayoutPanel
        Private m_document As Document.SectionDocument

        Public Sub New()
            m_pages.Dock = DockStyle.Fill
            m_pages.AutoScroll = True
            m_pages.FlowDirection = FlowDirection.TopDown
            m_pages.WrapContents = False
            m_pages.BackColor = Color.DimGray
            m_tools.Items.Add("印刷", Nothing, AddressOf Print_Click)
            Controls.Add(m_pages)
            Controls.Add(m_tools)
        End Sub

        ''' <summary>
        ''' Both values are only stored here: setting CurrentPage does not scroll the page list,
        ''' whereas the ActiveReports viewer moves to that page.
        ''' </summary>
        Public Property CurrentPage As Integer
        Public Property PreviewPages As Integer
        Public ReadOnly Property Sidebar As New Sidebar

        ''' <summary>表示する文書。入れるとそのページを画面に並べ直す</summary>
        Public Property Document As Document.SectionDocument
            Get
                Return m_document
            End Get
            Set(value As Document.SectionDocument)
                m_document = value
                ' 外してから画像を捨てる（先に捨てると、外す時の再配置が捨てた画像の大きさを読んで落ちる）
                Do While m_pages.Controls.Count > 0
                    Dim pic As PictureBox = CType(m_pages.Controls(0), PictureBox)
                    m_pages.Controls.Remove(pic)
                    pic.Image.Dispose()
                Loop
                If value Is Nothing Then Exit Property
                For Each p As Page In value.Pages
                    ' Each page is drawn once at a fixed 96 dpi with no zoom, unlike the
                    ' ActiveReports viewer, which can zoom.
                    m_pages.Controls.Add(New PictureBox With {.Image = p.Render(96), .SizeMode = PictureBoxSizeMode.AutoSize, .Margin = New Padding(10)})
                Next
            End Set
        End Property

        ' ホイールでページを縦にスクロールする
        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            Dim p As Point = m_pages.AutoScrollPosition
            m_pages.AutoScrollPosition = New Point(-p.X, Math.Max(0, -p.Y - e.Delta))
            MyBase.OnMouseWheel(e)
        End Sub

        Private Sub Print_Click(sender As Object, e As EventArgs)
            If m_document IsNot Nothing Then PrintExtension.Print(m_document, True, False, False)
        End Sub

    End Class

    ''' <summary>サイドバーの設定（値を持つだけ）</summary>
    Public Class Sidebar
        Public Property Width As Integer
        Public ReadOnly Property ParametersPanel As New SidebarPanel
        Public ReadOnly Property SearchPanel As New SidebarPanel
        Public ReadOnly Property ThumbnailsPanel As New SidebarPanel
        Public ReadOnly Property TocPanel As New SidebarPanel
    End Class

    ''' <summary>サイドバーの各パネルの設定（値を持つだけ）</summary>
    Public Class SidebarPanel
        Public Property ContextMenu As ContextMenu
        Public Property Width As Integer
        Public Property Zoom As Double
        Public Property Expanded As Boolean
        Public Property Text As String
    End Class

End Namespace
