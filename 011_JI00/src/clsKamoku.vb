''' <summary>
''' 科目マスタ（MST_KAMOKU）の１件。commonApp.fnApp_GetKamokuInfo が設定する。
''' </summary>
Public Class clsKamoku
    ''' <summary>
    ''' Filled by commonApp lookups and shared by forms; a later lookup replaces the earlier values.
    ''' </summary>
    Public KaiinnNo As String           '会員No（"00123"）
    Public KaiinnSno As String          '枝番
    Public MKamoku_cd As String         '科目コード４桁（"1100"）
    Public Kamoku_cd As String          '科目コード２桁（"11"）
    Public Hojyo_cd As String           '補助コード２桁（"00"）
    Public Kamoku_Name As String        '科目名称
    ''' <summary>
    ''' The ledger forms use this for the balance sign: 0 adds debits and subtracts credits, and any
    ''' other value does the reverse.
    ''' </summary>
    Public ZanKubun As Integer          '残高区分（0:借方 1:貸方）
    Public Hojyo As Integer             '補助あり（1:親科目）
    Public Kisyuzan As Decimal          '起首残高
    Public Inpgno As Integer
    Public TaiGno As Integer
    Public SonGno As Integer
    Public SyuGno As Integer
    Public InpName As String
    Public TaiName As String
    Public SonName As String
    Public SyuName As String
    ''' <summary>
    ''' fnApp_ZenZan and fnApp_AiteZenZan may depend on this.
    ''' </summary>
    Public Yobi1 As Integer             '2:起首残なし
    Public Yobi2 As Integer
    Public Yobi3 As Integer
    Public Yobi4 As Integer
    Public Yobi5 As Integer             '0:使用中
    Public ZeiKubun As Integer          '税区分
    Public KeigenZeiritu_cd As Integer  '軽減税率コード
End Class
