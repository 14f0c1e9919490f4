<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJ800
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJ800))
        Me.txtSNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTuki = New System.Windows.Forms.Label()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdPrev = New System.Windows.Forms.Button()
        Me.cmbTaisyouNen = New System.Windows.Forms.ComboBox()
        Me.chkHojyo = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'txtSNo
        '
        Me.txtSNo.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSNo.Location = New System.Drawing.Point(157, 86)
        Me.txtSNo.Name = "txtSNo"
        Me.txtSNo.Size = New System.Drawing.Size(42, 22)
        Me.txtSNo.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Teal
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(30, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "枝番"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTuki
        '
        Me.lblTuki.BackColor = System.Drawing.Color.Teal
        Me.lblTuki.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTuki.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTuki.ForeColor = System.Drawing.Color.White
        Me.lblTuki.Location = New System.Drawing.Point(30, 40)
        Me.lblTuki.Name = "lblTuki"
        Me.lblTuki.Size = New System.Drawing.Size(121, 23)
        Me.lblTuki.TabIndex = 0
        Me.lblTuki.Text = "対象年"
        Me.lblTuki.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdEnd
        '
        Me.cmdEnd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdEnd.Location = New System.Drawing.Point(475, 106)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(75, 35)
        Me.cmdEnd.TabIndex = 6
        Me.cmdEnd.Text = "終了"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdPrint.Location = New System.Drawing.Point(475, 66)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(75, 35)
        Me.cmdPrint.TabIndex = 5
        Me.cmdPrint.Text = "印刷"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'cmdPrev
        '
        Me.cmdPrev.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdPrev.Location = New System.Drawing.Point(475, 26)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(75, 35)
        Me.cmdPrev.TabIndex = 4
        Me.cmdPrev.Text = "プレビュー"
        Me.cmdPrev.UseVisualStyleBackColor = True
        '
        'cmbTaisyouNen
        '
        Me.cmbTaisyouNen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTaisyouNen.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbTaisyouNen.FormattingEnabled = True
        Me.cmbTaisyouNen.Location = New System.Drawing.Point(157, 40)
        Me.cmbTaisyouNen.Name = "cmbTaisyouNen"
        Me.cmbTaisyouNen.Size = New System.Drawing.Size(100, 23)
        Me.cmbTaisyouNen.TabIndex = 1
        '
        'chkHojyo
        '
        Me.chkHojyo.AutoSize = True
        Me.chkHojyo.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkHojyo.Location = New System.Drawing.Point(277, 42)
        Me.chkHojyo.Name = "chkHojyo"
        Me.chkHojyo.Size = New System.Drawing.Size(116, 19)
        Me.chkHojyo.TabIndex = 7
        Me.chkHojyo.Text = "補助科目表示"
        Me.chkHojyo.UseVisualStyleBackColor = True
        '
        'frmJ800
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(562, 175)
        Me.Controls.Add(Me.chkHojyo)
        Me.Controls.Add(Me.cmbTaisyouNen)
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdPrev)
        Me.Controls.Add(Me.txtSNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTuki)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmJ800"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTuki As System.Windows.Forms.Label
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdPrev As System.Windows.Forms.Button
    Friend WithEvents cmbTaisyouNen As System.Windows.Forms.ComboBox
    Friend WithEvents chkHojyo As System.Windows.Forms.CheckBox

End Class
