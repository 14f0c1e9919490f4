''' <summary>
''' 振替伝票（sprdFurikae）の１行。FrmJ300.SetFurikaeObj が設定する。
''' 科目コードは４桁（"55" は "5500"）、空欄は ""。数値の空欄は 0。
''' </summary>
Public Class clsFurikaeData
    Public 月日 As String               '列0  月日（"04/15"、未入力の桁は "_"）
    Public 金額 As Decimal              '列1  金額
    Public コマンド As String           '列2  コマンド
    Public 借方4桁コード As String      '列3  借方コード
    Public 借方科目 As String           '列4  借方科目名
    Public 貸方4桁コード As String      '列5  貸方コード
    Public 貸方科目 As String           '列6  貸方科目名
    Public 摘要 As String               '列7  摘要
    Public 軽減税率コード As String     '列8  軽減税率
    Public 相手先コード As Long         '列10 相手先コード
    Public 税区分コード As Integer      '列11 税区分コード
    Public 税区分 As String             '列12 税区分
    Public 摘要コード As Long           '列13 摘要コード
    Public LeaveCellFlg As Integer      '列14 LeaveCellフラグ（0:チェック済 -1:エラーまたは未チェック）
    Public 日付 As String               '列15 日付
    Public 伝票シリアル番号 As Long     '列16 伝票シリアル番号
End Class
