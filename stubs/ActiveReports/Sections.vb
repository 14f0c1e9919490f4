' GrapeCity ActiveReports のセクション（ページヘッダー・明細・ページフッター・グループヘッダー／フッター）の代替。
' このプロジェクト用に書いたもので、ベンダーのコードではない。
' セクションはコントロールを並べた一段で、SectionReport.Run が Format と AfterPrint を起こす。
Namespace GrapeCity.ActiveReports.SectionReportModel

    ''' <summary>セクションの後で改ページするかどうか</summary>
    Public Enum NewPage
        ''' <summary>
        ''' Only None and After exist here; the ActiveReports NewPage also has Before and
        ''' BeforeAfter for a break ahead of the section.
        ''' </summary>
        None
        After
    End Enum

    ''' <summary>グループを1ページにまとめる指定（受け取るだけ）</summary>
    Public Enum GroupKeepTogether
        None
        All
    End Enum

    Public MustInherit Class Section

        Public Event Format As EventHandler
        Public Event AfterPrint As EventHandler

        Public ReadOnly Property Controls As New List(Of ARControl)
        ' 高さ（インチ）。0 のセクションは場所を取らず、何も印字しない
        Public Property Height As Single
        Public Property Name As String
        Public Property CanGrow As Boolean
        Public Property KeepTogether As Boolean
        ' Format の中で変えられたら、その回から効く
        Public Property NewPage As NewPage

        Friend Sub RaiseFormat()
            RaiseEvent Format(Me, EventArgs.Empty)
        End Sub

        Friend Sub RaiseAfterPrint()
            RaiseEvent AfterPrint(Me, EventArgs.Empty)
        End Sub

    End Class

    Public Class PageHeader
        Inherits Section
    End Class

    Public Class Detail
        Inherits Section
    End Class

    Public Class PageFooter
        Inherits Section
    End Class

    Public Class GroupHeader
        Inherits Section

        ' この列の値が前の行と変わったらグループが切り替わる。"" なら外側のグループと一緒にだけ切り替わる
        Public Property DataField As String = ""
        Public Property GroupKeepTogether As GroupKeepTogether
    End Class

    Public Class GroupFooter
        Inherits Section
    End Class

End Namespace
