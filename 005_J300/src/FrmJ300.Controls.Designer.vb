Partial Class FrmJ300
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "


    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSNo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbHyoujiHani As System.Windows.Forms.ComboBox
    Friend WithEvents sprdNikkei As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprdNikkei_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cmbNen As System.Windows.Forms.ComboBox
    Friend WithEvents cmdConf As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblZeikubun As System.Windows.Forms.Label
    Friend WithEvents lblOut As System.Windows.Forms.Label
    Friend WithEvents lblDiv As System.Windows.Forms.Label
    Friend WithEvents lblKaiinnSimei As System.Windows.Forms.Label
    Friend WithEvents lblKaiinnNo As System.Windows.Forms.Label
    Friend WithEvents lblZenGenkinZandaka As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents sprdFurikae As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprdFurikae_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents lblNen As System.Windows.Forms.Label
    Friend WithEvents lblSyougou As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents lblHonGenkinZandaka As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdUp As System.Windows.Forms.Button
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents cmbKajiSyouhi As System.Windows.Forms.ComboBox
    Friend WithEvents lblKajiTitle As System.Windows.Forms.Label
    Friend WithEvents lblKajiSyouhiMeisai As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblSyutuGenkin As System.Windows.Forms.Label
    Friend WithEvents lblNyuGenkin As System.Windows.Forms.Label
    Friend WithEvents txtDenpyouTukihi As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdListDisp As System.Windows.Forms.Button
    Friend WithEvents cmdDel As System.Windows.Forms.Button
    Friend WithEvents txtKajiSyouhi As System.Windows.Forms.TextBox
    Friend WithEvents cmdKensaku As System.Windows.Forms.Button
    Friend WithEvents pnlKamokuItiran As System.Windows.Forms.Panel
    Friend WithEvents sprdKamokuItiran As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprdKamokuItiran_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cmdDelRow As System.Windows.Forms.Button
    Friend WithEvents chkDispCommad As System.Windows.Forms.CheckBox
    Friend WithEvents cmdCloseItiran As System.Windows.Forms.Button
    Friend WithEvents cmdPrintFurikae As System.Windows.Forms.Button
#End Region
End Class
