' GrapeCity ActiveReports のレポートコントロール（Label・TextBox・Line・ReportInfo）の代替。
' このプロジェクト用に書いたもので、ベンダーのコードではない。
' 位置と大きさはセクション内のインチ。値を持つだけで、描くのは SectionReport.Run と Page.Render。
Namespace GrapeCity.ActiveReports.SectionReportModel

    Public Class ARControl
        Public Property Name As String
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property Visible As Boolean = True

        Public Property Location As PointF
            Get
                Return New PointF(Left, Top)
            End Get
            Set(value As PointF)
                Left = value.X
                Top = value.Y
            End Set
        End Property
    End Class

    Public Class Label
        Inherits ARControl
        Implements ComponentModel.ISupportInitialize

        Public Property Text As String = ""
        ' CSS 風の書式（font-family, font-size, font-weight, text-align, vertical-align を使う）
        Public Property Style As String = ""
        Public Property HyperLink As String
        ' 空でなければ、行を読むたびにその列の値が Text に入る
        Public Property DataField As String = ""

        Private Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Private Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class TextBox
        Inherits ARControl
        Implements ComponentModel.ISupportInitialize

        Public Property Text As String = ""
        Public Property Style As String = ""
        Public Property DataField As String = ""
        ' 数値の列に当てる .NET の書式（"#,##0" など）
        Public Property OutputFormat As String = ""
        ''' <summary>
        ''' CanGrow is only stored: the section keeps its set height and the renderer clips text
        ''' that does not fit, unlike ActiveReports, where a growable TextBox stretches its section
        ''' to fit the text.
        ''' </summary>
        Public Property CanGrow As Boolean = True

        Private Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Private Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class Line
        Inherits ARControl

        ' 線の太さ（1 = 1/96 インチ）
        Public Property LineWeight As Single = 1
        Public Property X1 As Single
        Public Property Y1 As Single
        Public Property X2 As Single
        Public Property Y2 As Single
    End Class

    Public Class ReportInfo
        Inherits ARControl
        Implements ComponentModel.ISupportInitialize

        ' {PageNumber} と {PageCount} を置き換えて印字する
        Public Property FormatString As String = ""
        Public Property Style As String = ""

        Private Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Private Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
