<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJK00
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJK00))
        Me.lblNen = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbTaisyouNen = New System.Windows.Forms.ComboBox()
        Me.lblSyougou = New System.Windows.Forms.Label()
        Me.txtSNo = New System.Windows.Forms.TextBox()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdPrev = New System.Windows.Forms.Button()
        Me.optKasituke = New System.Windows.Forms.RadioButton()
        Me.optTukibetu = New System.Windows.Forms.RadioButton()
        Me.optUtiwake = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblNen
        '
        Me.lblNen.BackColor = System.Drawing.Color.Teal
        Me.lblNen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNen.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNen.ForeColor = System.Drawing.Color.White
        Me.lblNen.Location = New System.Drawing.Point(44, 41)
        Me.lblNen.Name = "lblNen"
        Me.lblNen.Size = New System.Drawing.Size(121, 23)
        Me.lblNen.TabIndex = 15
        Me.lblNen.Text = "対象年"
        Me.lblNen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Teal
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(44, 84)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 23)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "枝番"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbTaisyouNen
        '
        Me.cmbTaisyouNen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTaisyouNen.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbTaisyouNen.FormattingEnabled = True
        Me.cmbTaisyouNen.Items.AddRange(New Object() {"1:当年", "2:次年"})
        Me.cmbTaisyouNen.Location = New System.Drawing.Point(171, 42)
        Me.cmbTaisyouNen.Name = "cmbTaisyouNen"
        Me.cmbTaisyouNen.Size = New System.Drawing.Size(105, 23)
        Me.cmbTaisyouNen.TabIndex = 0
        '
        'lblSyougou
        '
        Me.lblSyougou.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.lblSyougou.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSyougou.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSyougou.Location = New System.Drawing.Point(228, 86)
        Me.lblSyougou.Name = "lblSyougou"
        Me.lblSyougou.Size = New System.Drawing.Size(203, 21)
        Me.lblSyougou.TabIndex = 25
        Me.lblSyougou.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSNo
        '
        Me.txtSNo.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSNo.Location = New System.Drawing.Point(171, 84)
        Me.txtSNo.Name = "txtSNo"
        Me.txtSNo.Size = New System.Drawing.Size(42, 22)
        Me.txtSNo.TabIndex = 1
        '
        'cmdEnd
        '
        Me.cmdEnd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdEnd.Location = New System.Drawing.Point(487, 122)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(75, 35)
        Me.cmdEnd.TabIndex = 5
        Me.cmdEnd.Text = "終了"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdPrint.Location = New System.Drawing.Point(487, 82)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(75, 35)
        Me.cmdPrint.TabIndex = 4
        Me.cmdPrint.Text = "印刷"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'cmdPrev
        '
        Me.cmdPrev.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdPrev.Location = New System.Drawing.Point(487, 42)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(75, 35)
        Me.cmdPrev.TabIndex = 3
        Me.cmdPrev.Text = "プレビュー"
        Me.cmdPrev.UseVisualStyleBackColor = True
        '
        'optKasituke
        '
        Me.optKasituke.AutoSize = True
        Me.optKasituke.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optKasituke.Location = New System.Drawing.Point(37, 30)
        Me.optKasituke.Name = "optKasituke"
        Me.optKasituke.Size = New System.Drawing.Size(145, 19)
        Me.optKasituke.TabIndex = 0
        Me.optKasituke.TabStop = True
        Me.optKasituke.Text = "貸付先別管理台帳"
        Me.optKasituke.UseVisualStyleBackColor = True
        '
        'optTukibetu
        '
        Me.optTukibetu.AutoSize = True
        Me.optTukibetu.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optTukibetu.Location = New System.Drawing.Point(37, 65)
        Me.optTukibetu.Name = "optTukibetu"
        Me.optTukibetu.Size = New System.Drawing.Size(115, 19)
        Me.optTukibetu.TabIndex = 1
        Me.optTukibetu.TabStop = True
        Me.optTukibetu.Text = "月別管理台帳"
        Me.optTukibetu.UseVisualStyleBackColor = True
        '
        'optUtiwake
        '
        Me.optUtiwake.AutoSize = True
        Me.optUtiwake.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.optUtiwake.Location = New System.Drawing.Point(37, 101)
        Me.optUtiwake.Name = "optUtiwake"
        Me.optUtiwake.Size = New System.Drawing.Size(172, 19)
        Me.optUtiwake.TabIndex = 2
        Me.optUtiwake.TabStop = True
        Me.optUtiwake.Text = "不動産所得の収入内訳"
        Me.optUtiwake.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optUtiwake)
        Me.GroupBox1.Controls.Add(Me.optTukibetu)
        Me.GroupBox1.Controls.Add(Me.optKasituke)
        Me.GroupBox1.Location = New System.Drawing.Point(85, 148)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(298, 140)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'frmJK00
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(597, 319)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdPrev)
        Me.Controls.Add(Me.lblSyougou)
        Me.Controls.Add(Me.txtSNo)
        Me.Controls.Add(Me.cmbTaisyouNen)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblNen)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmJK00"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblNen As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbTaisyouNen As System.Windows.Forms.ComboBox
    Friend WithEvents lblSyougou As System.Windows.Forms.Label
    Friend WithEvents txtSNo As System.Windows.Forms.TextBox
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdPrev As System.Windows.Forms.Button
    Friend WithEvents optKasituke As System.Windows.Forms.RadioButton
    Friend WithEvents optTukibetu As System.Windows.Forms.RadioButton
    Friend WithEvents optUtiwake As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
