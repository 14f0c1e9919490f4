''' <summary>
''' 日計表（sprdNikkei）の１行。FrmJ300.SetNikkeiObj が設定する。
''' 科目コードは４桁（"13" は "1300"）、空欄は ""。数値の空欄は 0。
''' </summary>
Public Class clsNikkeiData
    Public 現金 As Decimal                  '列0  現金
    Public 現金以外 As Decimal              '列1  現金以外
    Public 現金以外4桁コード As String      '列2  コード
    Public 左端科目4桁コード As String      '列5  左端科目コード＋列6  補助コード
    Public 伝票数 As Integer                '列9  伝票数
    Public 相手先コード As Long             '列10 相手先コード
    Public 税区分コード As Integer          '列11 税区分コード
End Class
