<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMenuK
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenuK))
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdBakup = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdTukibetuSyuusi = New System.Windows.Forms.Button()
        Me.cmdTaisyakuTaisyouhyou = New System.Windows.Forms.Button()
        Me.cmdSonekiKeisansyo = New System.Windows.Forms.Button()
        Me.cmdMotocyou = New System.Windows.Forms.Button()
        Me.cmdGenkinSuitou = New System.Windows.Forms.Button()
        Me.cmdSiwake = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmdYatinsyuunyu = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmdFudousanAiteSettei = New System.Windows.Forms.Button()
        Me.cmdGinkoucyou = New System.Windows.Forms.Button()
        Me.cmdKaikakecyou = New System.Windows.Forms.Button()
        Me.cmdUrikakecyou = New System.Windows.Forms.Button()
        Me.cmdUriKaiGinkouAiteSetti = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmdHojyoSettei = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmdDataFukkyuu = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.cmdCommandTouroku = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(209, 516)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 15)
        Me.Label7.TabIndex = 85
        Me.Label7.Text = "バックアップ作成"
        '
        'cmdBakup
        '
        Me.cmdBakup.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.cmdBakup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdBakup.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.cmdBakup.FlatAppearance.BorderSize = 0
        Me.cmdBakup.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.cmdBakup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBakup.Image = CType(resources.GetObject("cmdBakup.Image"), System.Drawing.Image)
        Me.cmdBakup.Location = New System.Drawing.Point(173, 510)
        Me.cmdBakup.Name = "cmdBakup"
        Me.cmdBakup.Size = New System.Drawing.Size(33, 30)
        Me.cmdBakup.TabIndex = 84
        Me.cmdBakup.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(209, 467)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 15)
        Me.Label6.TabIndex = 83
        Me.Label6.Text = "月別収支集計表"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(209, 422)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 15)
        Me.Label5.TabIndex = 82
        Me.Label5.Text = "貸借対照表"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(209, 375)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 15)
        Me.Label4.TabIndex = 81
        Me.Label4.Text = "損益計算書"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(209, 329)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 15)
        Me.Label3.TabIndex = 80
        Me.Label3.Text = "元帳"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(209, 278)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 15)
        Me.Label2.TabIndex = 79
        Me.Label2.Text = "現金出納帳"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(212, 208)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 15)
        Me.Label1.TabIndex = 78
        Me.Label1.Text = "仕訳入力"
        '
        'cmdTukibetuSyuusi
        '
        Me.cmdTukibetuSyuusi.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.cmdTukibetuSyuusi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdTukibetuSyuusi.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.cmdTukibetuSyuusi.FlatAppearance.BorderSize = 0
        Me.cmdTukibetuSyuusi.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.cmdTukibetuSyuusi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTukibetuSyuusi.Image = CType(resources.GetObject("cmdTukibetuSyuusi.Image"), System.Drawing.Image)
        Me.cmdTukibetuSyuusi.Location = New System.Drawing.Point(173, 461)
        Me.cmdTukibetuSyuusi.Name = "cmdTukibetuSyuusi"
        Me.cmdTukibetuSyuusi.Size = New System.Drawing.Size(33, 30)
        Me.cmdTukibetuSyuusi.TabIndex = 77
        Me.cmdTukibetuSyuusi.UseVisualStyleBackColor = False
        '
        'cmdTaisyakuTaisyouhyou
        '
        Me.cmdTaisyakuTaisyouhyou.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.cmdTaisyakuTaisyouhyou.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdTaisyakuTaisyouhyou.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.cmdTaisyakuTaisyouhyou.FlatAppearance.BorderSize = 0
        Me.cmdTaisyakuTaisyouhyou.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.cmdTaisyakuTaisyouhyou.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTaisyakuTaisyouhyou.Image = CType(resources.GetObject("cmdTaisyakuTaisyouhyou.Image"), System.Drawing.Image)
        Me.cmdTaisyakuTaisyouhyou.Location = New System.Drawing.Point(173, 416)
        Me.cmdTaisyakuTaisyouhyou.Name = "cmdTaisyakuTaisyouhyou"
        Me.cmdTaisyakuTaisyouhyou.Size = New System.Drawing.Size(33, 30)
        Me.cmdTaisyakuTaisyouhyou.TabIndex = 76
        Me.cmdTaisyakuTaisyouhyou.UseVisualStyleBackColor = False
        '
        'cmdSonekiKeisansyo
        '
        Me.cmdSonekiKeisansyo.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.cmdSonekiKeisansyo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdSonekiKeisansyo.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.cmdSonekiKeisansyo.FlatAppearance.BorderSize = 0
        Me.cmdSonekiKeisansyo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.cmdSonekiKeisansyo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSonekiKeisansyo.Image = CType(resources.GetObject("cmdSonekiKeisansyo.Image"), System.Drawing.Image)
        Me.cmdSonekiKeisansyo.Location = New System.Drawing.Point(173, 369)
        Me.cmdSonekiKeisansyo.Name = "cmdSonekiKeisansyo"
        Me.cmdSonekiKeisansyo.Size = New System.Drawing.Size(33, 30)
        Me.cmdSonekiKeisansyo.TabIndex = 75
        Me.cmdSonekiKeisansyo.UseVisualStyleBackColor = False
        '
        'cmdMotocyou
        '
        Me.cmdMotocyou.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.cmdMotocyou.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdMotocyou.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.cmdMotocyou.FlatAppearance.BorderSize = 0
        Me.cmdMotocyou.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.cmdMotocyou.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdMotocyou.Image = CType(resources.GetObject("cmdMotocyou.Image"), System.Drawing.Image)
        Me.cmdMotocyou.Location = New System.Drawing.Point(173, 323)
        Me.cmdMotocyou.Name = "cmdMotocyou"
        Me.cmdMotocyou.Size = New System.Drawing.Size(33, 30)
        Me.cmdMotocyou.TabIndex = 74
        Me.cmdMotocyou.UseVisualStyleBackColor = False
        '
        'cmdGenkinSuitou
        '
        Me.cmdGenkinSuitou.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.cmdGenkinSuitou.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdGenkinSuitou.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.cmdGenkinSuitou.FlatAppearance.BorderSize = 0
        Me.cmdGenkinSuitou.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.cmdGenkinSuitou.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGenkinSuitou.Image = CType(resources.GetObject("cmdGenkinSuitou.Image"), System.Drawing.Image)
        Me.cmdGenkinSuitou.Location = New System.Drawing.Point(173, 272)
        Me.cmdGenkinSuitou.Name = "cmdGenkinSuitou"
        Me.cmdGenkinSuitou.Size = New System.Drawing.Size(33, 30)
        Me.cmdGenkinSuitou.TabIndex = 73
        Me.cmdGenkinSuitou.UseVisualStyleBackColor = False
        '
        'cmdSiwake
        '
        Me.cmdSiwake.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.cmdSiwake.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdSiwake.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.cmdSiwake.FlatAppearance.BorderSize = 0
        Me.cmdSiwake.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.cmdSiwake.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.cmdSiwake.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSiwake.Image = CType(resources.GetObject("cmdSiwake.Image"), System.Drawing.Image)
        Me.cmdSiwake.Location = New System.Drawing.Point(173, 202)
        Me.cmdSiwake.Name = "cmdSiwake"
        Me.cmdSiwake.Size = New System.Drawing.Size(33, 30)
        Me.cmdSiwake.TabIndex = 72
        Me.cmdSiwake.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(444, 516)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(112, 15)
        Me.Label13.TabIndex = 97
        Me.Label13.Text = "家賃収入内訳表"
        '
        'cmdYatinsyuunyu
        '
        Me.cmdYatinsyuunyu.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.cmdYatinsyuunyu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdYatinsyuunyu.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdYatinsyuunyu.FlatAppearance.BorderSize = 0
        Me.cmdYatinsyuunyu.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.cmdYatinsyuunyu.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.cmdYatinsyuunyu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdYatinsyuunyu.Image = CType(resources.GetObject("cmdYatinsyuunyu.Image"), System.Drawing.Image)
        Me.cmdYatinsyuunyu.Location = New System.Drawing.Point(408, 510)
        Me.cmdYatinsyuunyu.Name = "cmdYatinsyuunyu"
        Me.cmdYatinsyuunyu.Size = New System.Drawing.Size(33, 30)
        Me.cmdYatinsyuunyu.TabIndex = 96
        Me.cmdYatinsyuunyu.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(444, 466)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(139, 15)
        Me.Label8.TabIndex = 95
        Me.Label8.Text = "不動産貸付先の設定"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(444, 422)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(82, 15)
        Me.Label9.TabIndex = 94
        Me.Label9.Text = "銀行勘定帳"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(444, 375)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, 15)
        Me.Label10.TabIndex = 93
        Me.Label10.Text = "買掛帳"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(444, 332)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 15)
        Me.Label11.TabIndex = 92
        Me.Label11.Text = "売掛帳"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(444, 278)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(155, 15)
        Me.Label12.TabIndex = 91
        Me.Label12.Text = "売掛/買掛/銀行の設定"
        '
        'cmdFudousanAiteSettei
        '
        Me.cmdFudousanAiteSettei.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.cmdFudousanAiteSettei.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdFudousanAiteSettei.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdFudousanAiteSettei.FlatAppearance.BorderSize = 0
        Me.cmdFudousanAiteSettei.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.cmdFudousanAiteSettei.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.cmdFudousanAiteSettei.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFudousanAiteSettei.Image = CType(resources.GetObject("cmdFudousanAiteSettei.Image"), System.Drawing.Image)
        Me.cmdFudousanAiteSettei.Location = New System.Drawing.Point(408, 460)
        Me.cmdFudousanAiteSettei.Name = "cmdFudousanAiteSettei"
        Me.cmdFudousanAiteSettei.Size = New System.Drawing.Size(33, 30)
        Me.cmdFudousanAiteSettei.TabIndex = 90
        Me.cmdFudousanAiteSettei.UseVisualStyleBackColor = False
        '
        'cmdGinkoucyou
        '
        Me.cmdGinkoucyou.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.cmdGinkoucyou.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdGinkoucyou.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdGinkoucyou.FlatAppearance.BorderSize = 0
        Me.cmdGinkoucyou.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.cmdGinkoucyou.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.cmdGinkoucyou.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdGinkoucyou.Image = CType(resources.GetObject("cmdGinkoucyou.Image"), System.Drawing.Image)
        Me.cmdGinkoucyou.Location = New System.Drawing.Point(408, 416)
        Me.cmdGinkoucyou.Name = "cmdGinkoucyou"
        Me.cmdGinkoucyou.Size = New System.Drawing.Size(33, 30)
        Me.cmdGinkoucyou.TabIndex = 89
        Me.cmdGinkoucyou.UseVisualStyleBackColor = False
        '
        'cmdKaikakecyou
        '
        Me.cmdKaikakecyou.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.cmdKaikakecyou.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdKaikakecyou.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdKaikakecyou.FlatAppearance.BorderSize = 0
        Me.cmdKaikakecyou.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.cmdKaikakecyou.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.cmdKaikakecyou.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdKaikakecyou.Image = CType(resources.GetObject("cmdKaikakecyou.Image"), System.Drawing.Image)
        Me.cmdKaikakecyou.Location = New System.Drawing.Point(408, 369)
        Me.cmdKaikakecyou.Name = "cmdKaikakecyou"
        Me.cmdKaikakecyou.Size = New System.Drawing.Size(33, 30)
        Me.cmdKaikakecyou.TabIndex = 88
        Me.cmdKaikakecyou.UseVisualStyleBackColor = False
        '
        'cmdUrikakecyou
        '
        Me.cmdUrikakecyou.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.cmdUrikakecyou.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdUrikakecyou.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdUrikakecyou.FlatAppearance.BorderSize = 0
        Me.cmdUrikakecyou.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.cmdUrikakecyou.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.cmdUrikakecyou.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdUrikakecyou.Image = CType(resources.GetObject("cmdUrikakecyou.Image"), System.Drawing.Image)
        Me.cmdUrikakecyou.Location = New System.Drawing.Point(408, 323)
        Me.cmdUrikakecyou.Name = "cmdUrikakecyou"
        Me.cmdUrikakecyou.Size = New System.Drawing.Size(33, 30)
        Me.cmdUrikakecyou.TabIndex = 87
        Me.cmdUrikakecyou.UseVisualStyleBackColor = False
        '
        'cmdUriKaiGinkouAiteSetti
        '
        Me.cmdUriKaiGinkouAiteSetti.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.cmdUriKaiGinkouAiteSetti.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdUriKaiGinkouAiteSetti.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdUriKaiGinkouAiteSetti.FlatAppearance.BorderSize = 0
        Me.cmdUriKaiGinkouAiteSetti.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.cmdUriKaiGinkouAiteSetti.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.cmdUriKaiGinkouAiteSetti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdUriKaiGinkouAiteSetti.Image = CType(resources.GetObject("cmdUriKaiGinkouAiteSetti.Image"), System.Drawing.Image)
        Me.cmdUriKaiGinkouAiteSetti.Location = New System.Drawing.Point(408, 272)
        Me.cmdUriKaiGinkouAiteSetti.Name = "cmdUriKaiGinkouAiteSetti"
        Me.cmdUriKaiGinkouAiteSetti.Size = New System.Drawing.Size(33, 30)
        Me.cmdUriKaiGinkouAiteSetti.TabIndex = 86
        Me.cmdUriKaiGinkouAiteSetti.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(699, 278)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(97, 15)
        Me.Label16.TabIndex = 99
        Me.Label16.Text = "補助科目設定"
        '
        'cmdHojyoSettei
        '
        Me.cmdHojyoSettei.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.cmdHojyoSettei.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdHojyoSettei.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdHojyoSettei.FlatAppearance.BorderSize = 0
        Me.cmdHojyoSettei.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.cmdHojyoSettei.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.cmdHojyoSettei.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdHojyoSettei.Image = CType(resources.GetObject("cmdHojyoSettei.Image"), System.Drawing.Image)
        Me.cmdHojyoSettei.Location = New System.Drawing.Point(663, 272)
        Me.cmdHojyoSettei.Name = "cmdHojyoSettei"
        Me.cmdHojyoSettei.Size = New System.Drawing.Size(33, 30)
        Me.cmdHojyoSettei.TabIndex = 98
        Me.cmdHojyoSettei.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(710, 415)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(83, 15)
        Me.Label14.TabIndex = 104
        Me.Label14.Text = "データの復旧"
        '
        'cmdDataFukkyuu
        '
        Me.cmdDataFukkyuu.BackColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.cmdDataFukkyuu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdDataFukkyuu.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdDataFukkyuu.FlatAppearance.BorderSize = 0
        Me.cmdDataFukkyuu.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.cmdDataFukkyuu.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.cmdDataFukkyuu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDataFukkyuu.Image = CType(resources.GetObject("cmdDataFukkyuu.Image"), System.Drawing.Image)
        Me.cmdDataFukkyuu.Location = New System.Drawing.Point(663, 409)
        Me.cmdDataFukkyuu.Name = "cmdDataFukkyuu"
        Me.cmdDataFukkyuu.Size = New System.Drawing.Size(33, 30)
        Me.cmdDataFukkyuu.TabIndex = 103
        Me.cmdDataFukkyuu.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "ボタン赤.jpg")
        Me.ImageList1.Images.SetKeyName(1, "ボタン青.jpg")
        Me.ImageList1.Images.SetKeyName(2, "ボタン黄.jpg")
        Me.ImageList1.Images.SetKeyName(3, "ボタン赤2.jpg")
        Me.ImageList1.Images.SetKeyName(4, "ボタン青2.jpg")
        Me.ImageList1.Images.SetKeyName(5, "ボタン黄2.jpg")
        Me.ImageList1.Images.SetKeyName(6, "ボタン_終了.jpg")
        Me.ImageList1.Images.SetKeyName(7, "ボタン_終了2.jpg")
        Me.ImageList1.Images.SetKeyName(8, "ボタン緑2.jpg")
        Me.ImageList1.Images.SetKeyName(9, "ボタン緑.jpg")
        Me.ImageList1.Images.SetKeyName(10, "ボタン仕訳赤.jpg")
        Me.ImageList1.Images.SetKeyName(11, "ボタン仕訳赤2.jpg")
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "ボタン_終了.jpg")
        Me.ImageList2.Images.SetKeyName(1, "ボタン_終了2.jpg")
        '
        'cmdEnd
        '
        Me.cmdEnd.BackColor = System.Drawing.Color.LightGray
        Me.cmdEnd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdEnd.FlatAppearance.BorderSize = 0
        Me.cmdEnd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEnd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmdEnd.Image = CType(resources.GetObject("cmdEnd.Image"), System.Drawing.Image)
        Me.cmdEnd.Location = New System.Drawing.Point(766, 516)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(93, 37)
        Me.cmdEnd.TabIndex = 105
        Me.cmdEnd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdEnd.UseVisualStyleBackColor = False
        '
        'cmdCommandTouroku
        '
        Me.cmdCommandTouroku.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.cmdCommandTouroku.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdCommandTouroku.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cmdCommandTouroku.FlatAppearance.BorderSize = 0
        Me.cmdCommandTouroku.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.cmdCommandTouroku.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.cmdCommandTouroku.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCommandTouroku.Image = CType(resources.GetObject("cmdCommandTouroku.Image"), System.Drawing.Image)
        Me.cmdCommandTouroku.Location = New System.Drawing.Point(663, 323)
        Me.cmdCommandTouroku.Name = "cmdCommandTouroku"
        Me.cmdCommandTouroku.Size = New System.Drawing.Size(33, 30)
        Me.cmdCommandTouroku.TabIndex = 107
        Me.cmdCommandTouroku.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(703, 332)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 15)
        Me.Label15.TabIndex = 108
        Me.Label15.Text = "コマンド登録"
        '
        'frmMenuK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(892, 599)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cmdCommandTouroku)
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmdDataFukkyuu)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cmdHojyoSettei)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmdYatinsyuunyu)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmdFudousanAiteSettei)
        Me.Controls.Add(Me.cmdGinkoucyou)
        Me.Controls.Add(Me.cmdKaikakecyou)
        Me.Controls.Add(Me.cmdUrikakecyou)
        Me.Controls.Add(Me.cmdUriKaiGinkouAiteSetti)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmdBakup)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdTukibetuSyuusi)
        Me.Controls.Add(Me.cmdTaisyakuTaisyouhyou)
        Me.Controls.Add(Me.cmdSonekiKeisansyo)
        Me.Controls.Add(Me.cmdMotocyou)
        Me.Controls.Add(Me.cmdGenkinSuitou)
        Me.Controls.Add(Me.cmdSiwake)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMenuK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label7 As Label
    Friend WithEvents cmdBakup As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents cmdTukibetuSyuusi As Button
    Friend WithEvents cmdTaisyakuTaisyouhyou As Button
    Friend WithEvents cmdSonekiKeisansyo As Button
    Friend WithEvents cmdMotocyou As Button
    Friend WithEvents cmdGenkinSuitou As Button
    Friend WithEvents cmdSiwake As Button
    Friend WithEvents Label13 As Label
    Friend WithEvents cmdYatinsyuunyu As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents cmdFudousanAiteSettei As Button
    Friend WithEvents cmdGinkoucyou As Button
    Friend WithEvents cmdKaikakecyou As Button
    Friend WithEvents cmdUrikakecyou As Button
    Friend WithEvents cmdUriKaiGinkouAiteSetti As Button
    Friend WithEvents Label16 As Label
    Friend WithEvents cmdHojyoSettei As Button
    Friend WithEvents Label14 As Label
    Friend WithEvents cmdDataFukkyuu As Button
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents cmdEnd As Button
    Friend WithEvents cmdCommandTouroku As Button
    Friend WithEvents Label15 As Label
End Class
