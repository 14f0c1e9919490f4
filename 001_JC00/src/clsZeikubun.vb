' Plain data holder with a KaiinnNo string, two integer codes and a name string.
Imports System.Data.OleDb
Public Class clsZeikubun
    Public KaiinnNo As String
    Public KaiinnZeikubun As Integer
    Public Zeikubun_cd As Integer
    Public zeikubunMeisyou As String
End Class
