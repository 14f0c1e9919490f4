''' <summary>
''' 会員マスタ（MST_KAIINN）の１件。commonApp.fnApp_GetKaiinnInfo が設定する。
''' </summary>
Public Class clsKaiinn
    Public KaiinnNo As String           '会員No（"00123"）
    Public KaiinnSno As String          '枝番
    Public Div As Integer               '区分
    Public Out As Integer               '出力区分
    Public Name As String               '氏名
    Public Add1 As String               '住所１
    Public Add2 As String               '住所２
    Public Syougou As String            '商号
    Public Nen As Integer               '年度（yyyy）
    Public Kisyunbi As Integer          '期首日（MMDD、401 など）
    Public Mailk As String
    Public Mailj As String
    Public Zeikubun As Integer          '消費税区分
    Public Zeilock As Integer
End Class
