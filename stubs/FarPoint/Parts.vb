' FarPoint Spread for Windows Forms のシートの部品（列・行・見出し・フッター・フィルタバー・スタイル・罫線）の代替。
' このプロジェクト用に書いたもので、ベンダーのコードではない。
' デザイナが設定するものは値を持つだけ。画面に効くのは FpSpread がグリッドを組むときに読むもの
' （列の Label・Width・Font・配置・色・Locked・TabStop・Visible・CellType、行の Height、見出しの Visible）。
Namespace FarPoint.Win.Spread

    Public Class Columns
        Private ReadOnly objSheet As SheetView
        Private ReadOnly objDefault As New Column()

        Friend Sub New(ByVal sheet As SheetView)
            objSheet = sheet
        End Sub

        Public Function [Get](ByVal index As Integer) As Column
            Return objSheet.objColumnList(index)
        End Function

        Public ReadOnly Property [Default] As Column
            Get
                Return objDefault
            End Get
        End Property
    End Class

    Public Class Column
        Public Property CellType As Global.FarPoint.Win.Spread.CellType.BaseCellType
        Public Property Font As Font
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property VerticalAlignment As CellVerticalAlignment
        Public Property Label As String = ""
        Public Property Width As Single = 60.0!
        Public Property Locked As Boolean
        Public Property TabStop As Boolean = True
        Public Property CanFocus As Boolean = True
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Resizable As Boolean = True
        'シートの列なら、そのシート（Visible を変えたら画面の列を作り直す）
        Friend objSheet As SheetView
        Private blnVisible As Boolean = True

        Friend Sub New()
        End Sub

        Public Property Visible As Boolean
            Get
                Return blnVisible
            End Get
            Set(value As Boolean)
                blnVisible = value
                If objSheet IsNot Nothing AndAlso objSheet.objOwner IsNot Nothing Then objSheet.objOwner.fnSyncLayout()
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Only the Default row exists in this stub, whereas Spread's Rows also returns each row by
    ''' Get(index); so a single row's height cannot be set here.
    ''' </summary>
    Public Class Rows
        Private ReadOnly objDefault As New Row()

        Friend Sub New()
        End Sub

        Public ReadOnly Property [Default] As Row
            Get
                Return objDefault
            End Get
        End Property
    End Class

    Public Class Row
        '既定の高さ。20 では Mono の日本語フォントの文字が描かれないため 25
        Public Property Height As Single = 25.0!
        Public Property Resizable As Boolean = True

        Friend Sub New()
        End Sub
    End Class

    Public Class ColumnHeader
        Private ReadOnly objCells As Cells

        Public ReadOnly Property DefaultStyle As New StyleInfo()
        Public Property Visible As Boolean = True

        Friend Sub New(ByVal sheet As SheetView)
            objCells = New Cells(sheet, True)
        End Sub

        '見出しの行 0 の Value が列見出しの文字、ForeColor がその色
        Public ReadOnly Property Cells As Cells
            Get
                Return objCells
            End Get
        End Property
    End Class

    Public Class RowHeader
        Public Property AutoText As HeaderAutoText
        ''' <summary>
        ''' Nothing is passed as the sheet here, so calling Columns.Get on the row header throws a
        ''' NullReferenceException in this stub, whereas Spread returns the row-header column; only
        ''' Default can be used.
        ''' </summary>
        Public ReadOnly Property Columns As New Columns(Nothing)
        Public ReadOnly Property Rows As New Rows()
        Public ReadOnly Property DefaultStyle As New StyleInfo()
        Public Property HorizontalGridLine As GridLine
        Public Property VerticalGridLine As GridLine
        Public Property Visible As Boolean = True

        Friend Sub New()
        End Sub
    End Class

    Public Class ColumnFooter
        Public ReadOnly Property DefaultStyle As New StyleInfo()

        Friend Sub New()
        End Sub
    End Class

    Public Class FilterBar
        Public ReadOnly Property DefaultStyle As New StyleInfo()

        Friend Sub New()
        End Sub
    End Class

    Public Class StyleInfo
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Locked As Boolean
        Public Property Parent As String

        Friend Sub New()
        End Sub
    End Class

    Public Class GridLine
        Public Sub New()
        End Sub
    End Class

End Namespace
