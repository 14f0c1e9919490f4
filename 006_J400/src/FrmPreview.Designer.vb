<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmPreview
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPreview))
        Me.ARViewer1 = New GrapeCity.ActiveReports.Viewer.Win.Viewer()
        Me.SuspendLayout()
        '
        'ARViewer1
        '
        Me.ARViewer1.BackColor = System.Drawing.SystemColors.Control
        Me.ARViewer1.CurrentPage = 0
        Me.ARViewer1.Location = New System.Drawing.Point(5, 3)
        Me.ARViewer1.Name = "ARViewer1"
        Me.ARViewer1.PreviewPages = 0
        Me.ARViewer1.Sidebar.ParametersPanel.ContextMenu = Nothing
        Me.ARViewer1.Sidebar.ParametersPanel.Width = 200
        Me.ARViewer1.Sidebar.SearchPanel.ContextMenu = Nothing
        Me.ARViewer1.Sidebar.SearchPanel.Width = 200
        Me.ARViewer1.Sidebar.ThumbnailsPanel.ContextMenu = Nothing
        Me.ARViewer1.Sidebar.ThumbnailsPanel.Width = 200
        Me.ARViewer1.Sidebar.ThumbnailsPanel.Zoom = 0.1R
        Me.ARViewer1.Sidebar.TocPanel.ContextMenu = Nothing
        Me.ARViewer1.Sidebar.TocPanel.Expanded = True
        Me.ARViewer1.Sidebar.TocPanel.Text = "Table Of Contents"
        Me.ARViewer1.Sidebar.TocPanel.Width = 200
        Me.ARViewer1.Sidebar.Width = 200
        Me.ARViewer1.Size = New System.Drawing.Size(825, 540)
        Me.ARViewer1.TabIndex = 0
        '
        'FrmPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(834, 549)
        Me.Controls.Add(Me.ARViewer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmPreview"
        Me.Text = "プレビュー"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ARViewer1 As GrapeCity.ActiveReports.Viewer.Win.Viewer
End Class
