<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAllAitesaki
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAllAitesaki))
        Me.sprdAite = New FarPoint.Win.Spread.FpSpread()
        Me.sprdAite_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cmdClose = New System.Windows.Forms.Button()
        CType(Me.sprdAite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprdAite_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sprdAite
        '
        Me.sprdAite.AccessibleDescription = "sprdAite, Sheet1, Row 0, Column 0, "
        Me.sprdAite.BackColor = System.Drawing.SystemColors.Control
        Me.sprdAite.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.sprdAite.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprdAite.Location = New System.Drawing.Point(12, 21)
        Me.sprdAite.Name = "sprdAite"
        Me.sprdAite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprdAite.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprdAite_Sheet1})
        Me.sprdAite.Size = New System.Drawing.Size(471, 648)
        Me.sprdAite.TabIndex = 0
        Me.sprdAite.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprdAite_Sheet1
        '
        Me.sprdAite_Sheet1.Reset()
        Me.sprdAite_Sheet1.SheetName = "Sheet1"
        Me.sprdAite_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprdAite_Sheet1.ColumnCount = 4
        Me.sprdAite_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprdAite_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprdAite_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprdAite_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.sprdAite_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprdAite_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprdAite_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprdAite_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.sprdAite_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "科目コード"
        Me.sprdAite_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "相手先コード"
        Me.sprdAite_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "相手先名"
        Me.sprdAite_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "期首残"
        Me.sprdAite_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprdAite_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprdAite_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprdAite_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.sprdAite_Sheet1.Columns.Get(0).Label = "科目コード"
        Me.sprdAite_Sheet1.Columns.Get(0).Locked = True
        Me.sprdAite_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprdAite_Sheet1.Columns.Get(0).Width = 68.0!
        Me.sprdAite_Sheet1.Columns.Get(1).Label = "相手先コード"
        Me.sprdAite_Sheet1.Columns.Get(1).Locked = True
        Me.sprdAite_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprdAite_Sheet1.Columns.Get(1).Width = 76.0!
        Me.sprdAite_Sheet1.Columns.Get(2).Label = "相手先名"
        Me.sprdAite_Sheet1.Columns.Get(2).Locked = True
        Me.sprdAite_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprdAite_Sheet1.Columns.Get(2).Width = 175.0!
        NumberCellType1.DecimalPlaces = 0
        NumberCellType1.MaximumValue = 999999999.0R
        NumberCellType1.MinimumValue = 0.0R
        NumberCellType1.Separator = ","
        NumberCellType1.ShowSeparator = True
        Me.sprdAite_Sheet1.Columns.Get(3).CellType = NumberCellType1
        Me.sprdAite_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprdAite_Sheet1.Columns.Get(3).Label = "期首残"
        Me.sprdAite_Sheet1.Columns.Get(3).Locked = True
        Me.sprdAite_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprdAite_Sheet1.Columns.Get(3).Width = 114.0!
        Me.sprdAite_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprdAite_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprdAite_Sheet1.DefaultStyle.Locked = False
        Me.sprdAite_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprdAite_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprdAite_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprdAite_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprdAite_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefaultEnhanced"
        Me.sprdAite_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprdAite_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprdAite_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprdAite_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprdAite_Sheet1.Protect = True
        Me.sprdAite_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprdAite_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprdAite_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprdAite_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprdAite_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprdAite_Sheet1.RowHeader.Visible = False
        Me.sprdAite_Sheet1.Rows.Default.Height = 25.0!
        Me.sprdAite_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprdAite_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprdAite_Sheet1.SheetCornerStyle.Locked = False
        Me.sprdAite_Sheet1.SheetCornerStyle.Parent = "CornerDefaultEnhanced"
        Me.sprdAite_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(498, 21)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 35)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.Text = "閉じる"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmAllAitesaki
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(589, 696)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.sprdAite)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAllAitesaki"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmAllAitesaki"
        CType(Me.sprdAite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprdAite_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents sprdAite As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprdAite_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cmdClose As Button
End Class
