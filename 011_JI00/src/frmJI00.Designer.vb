<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJI00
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJI00))
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdPrev = New System.Windows.Forms.Button()
        Me.txtSNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblKamoku = New System.Windows.Forms.Label()
        Me.lstKamoku = New System.Windows.Forms.ListBox()
        Me.lblTuki = New System.Windows.Forms.Label()
        Me.txtTuki = New System.Windows.Forms.TextBox()
        Me.txtTuki2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdEnd
        '
        Me.cmdEnd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdEnd.Location = New System.Drawing.Point(420, 133)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(75, 35)
        Me.cmdEnd.TabIndex = 6
        Me.cmdEnd.Text = "終了"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdPrint.Location = New System.Drawing.Point(420, 93)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(75, 35)
        Me.cmdPrint.TabIndex = 5
        Me.cmdPrint.Text = "印刷"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'cmdPrev
        '
        Me.cmdPrev.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdPrev.Location = New System.Drawing.Point(420, 53)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(75, 35)
        Me.cmdPrev.TabIndex = 4
        Me.cmdPrev.Text = "プレビュー"
        Me.cmdPrev.UseVisualStyleBackColor = True
        '
        'txtSNo
        '
        Me.txtSNo.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSNo.Location = New System.Drawing.Point(154, 31)
        Me.txtSNo.Name = "txtSNo"
        Me.txtSNo.Size = New System.Drawing.Size(42, 22)
        Me.txtSNo.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Teal
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(27, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 23)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "枝番"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblKamoku
        '
        Me.lblKamoku.BackColor = System.Drawing.Color.Teal
        Me.lblKamoku.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKamoku.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblKamoku.ForeColor = System.Drawing.Color.White
        Me.lblKamoku.Location = New System.Drawing.Point(27, 75)
        Me.lblKamoku.Name = "lblKamoku"
        Me.lblKamoku.Size = New System.Drawing.Size(121, 23)
        Me.lblKamoku.TabIndex = 11
        Me.lblKamoku.Text = "勘定科目"
        Me.lblKamoku.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstKamoku
        '
        Me.lstKamoku.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lstKamoku.FormattingEnabled = True
        Me.lstKamoku.Location = New System.Drawing.Point(154, 75)
        Me.lstKamoku.Name = "lstKamoku"
        Me.lstKamoku.Size = New System.Drawing.Size(200, 64)
        Me.lstKamoku.TabIndex = 1
        '
        'lblTuki
        '
        Me.lblTuki.BackColor = System.Drawing.Color.Teal
        Me.lblTuki.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTuki.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTuki.ForeColor = System.Drawing.Color.White
        Me.lblTuki.Location = New System.Drawing.Point(27, 152)
        Me.lblTuki.Name = "lblTuki"
        Me.lblTuki.Size = New System.Drawing.Size(121, 23)
        Me.lblTuki.TabIndex = 12
        Me.lblTuki.Text = "印刷範囲"
        Me.lblTuki.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTuki
        '
        Me.txtTuki.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTuki.Location = New System.Drawing.Point(154, 152)
        Me.txtTuki.Name = "txtTuki"
        Me.txtTuki.Size = New System.Drawing.Size(42, 22)
        Me.txtTuki.TabIndex = 2
        '
        'txtTuki2
        '
        Me.txtTuki2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTuki2.Location = New System.Drawing.Point(260, 152)
        Me.txtTuki2.Name = "txtTuki2"
        Me.txtTuki2.Size = New System.Drawing.Size(42, 22)
        Me.txtTuki2.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(202, 156)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 15)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "月分～"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(308, 156)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 15)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "月分"
        '
        'frmJI00
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(536, 205)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTuki2)
        Me.Controls.Add(Me.txtTuki)
        Me.Controls.Add(Me.lblTuki)
        Me.Controls.Add(Me.lstKamoku)
        Me.Controls.Add(Me.lblKamoku)
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdPrev)
        Me.Controls.Add(Me.txtSNo)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmJI00"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdPrev As System.Windows.Forms.Button
    Friend WithEvents txtSNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblKamoku As System.Windows.Forms.Label
    Friend WithEvents lstKamoku As System.Windows.Forms.ListBox
    Friend WithEvents lblTuki As System.Windows.Forms.Label
    Friend WithEvents txtTuki As System.Windows.Forms.TextBox
    Friend WithEvents txtTuki2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
