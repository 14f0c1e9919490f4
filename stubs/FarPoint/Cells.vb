' FarPoint Spread for Windows Forms のセル（Cells・Cell）の代替。
' このプロジェクト用に書いたもので、ベンダーのコードではない。
' Cell はシートの 1 セルまたは範囲を指す。設定は範囲の全セルに書き込まれ、読むときは左上のセル。
Namespace FarPoint.Win.Spread

    Public Class Cells
        Private ReadOnly objSheet As SheetView
        Private ReadOnly blnHeader As Boolean

        Friend Sub New(ByVal sheet As SheetView, ByVal header As Boolean)
            objSheet = sheet
            blnHeader = header
        End Sub

        Default Public ReadOnly Property Item(ByVal row As Integer, ByVal column As Integer) As Cell
            Get
                Return New Cell(objSheet, blnHeader, row, column, row, column)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal row As Integer, ByVal column As Integer, ByVal row2 As Integer, ByVal column2 As Integer) As Cell
            Get
                Return New Cell(objSheet, blnHeader, row, column, row2, column2)
            End Get
        End Property

        Public Function [Get](ByVal row As Integer, ByVal column As Integer) As Cell
            Return Item(row, column)
        End Function
    End Class

    Public Class Cell
        Private ReadOnly objSheet As SheetView
        Private ReadOnly blnHeader As Boolean
        Private ReadOnly intRow As Integer
        Private ReadOnly intColumn As Integer
        Private ReadOnly intRow2 As Integer
        Private ReadOnly intColumn2 As Integer

        Friend Sub New(ByVal sheet As SheetView, ByVal header As Boolean, ByVal row As Integer, ByVal column As Integer, ByVal row2 As Integer, ByVal column2 As Integer)
            objSheet = sheet
            blnHeader = header
            intRow = row
            intColumn = column
            intRow2 = row2
            intColumn2 = column2
        End Sub

        '範囲の全セルに設定する（行または列が逆順の空の範囲なら何もしない）
        Private Sub fnEach(ByVal objSet As Action(Of clsCellData))
            For iRow As Integer = intRow To intRow2
                For iCol As Integer = intColumn To intColumn2
                    objSet(objSheet.fnCellData(blnHeader, iRow, iCol, True))
                Next
            Next
            objSheet.fnChanged(blnHeader)
        End Sub

        ''' <summary>
        ''' 代入されたものをそのまま返す（型も変えない）。ユーザーが打った値はセル型が決める。
        ''' </summary>
        Public Property Value As Object
            Get
                Dim objCell As clsCellData = objSheet.fnCellData(blnHeader, intRow, intColumn, False)
                Return If(objCell Is Nothing, Nothing, objCell.Value)
            End Get
            Set(value As Object)
                fnEach(Sub(d) d.Value = value)
            End Set
        End Property

        '画面に出る文字（数値の桁区切り、マスクなど）
        Public ReadOnly Property Text As String
            Get
                ' Text is read-only in this stub; on a Spread Cell, Text can also be assigned.
                Return objSheet.fnText(intRow, intColumn)
            End Get
        End Property

        ''' <summary>
        ''' BackColor, ForeColor, Locked and CellType are write-only in this stub; on a Spread Cell
        ''' they can also be read.
        ''' </summary>
        Public WriteOnly Property BackColor As Color
            Set(value As Color)
                fnEach(Sub(d) d.BackColor = value)
            End Set
        End Property

        Public WriteOnly Property ForeColor As Color
            Set(value As Color)
                fnEach(Sub(d) d.ForeColor = value)
            End Set
        End Property

        Public WriteOnly Property Locked As Boolean
            Set(value As Boolean)
                fnEach(Sub(d) d.Locked = value)
            End Set
        End Property

        Public WriteOnly Property CellType As Global.FarPoint.Win.Spread.CellType.BaseCellType
            Set(value As Global.FarPoint.Win.Spread.CellType.BaseCellType)
                fnEach(Sub(d) d.CellType = value)
            End Set
        End Property

        '背景色をセルの設定なしに戻す（列やロックの色になる）
        Public Sub ResetBackColor()
            For Each objPair As KeyValuePair(Of Point, clsCellData) In If(blnHeader, objSheet.objHeaderData, objSheet.objData)
                If objPair.Key.Y >= intRow AndAlso objPair.Key.Y <= intRow2 AndAlso objPair.Key.X >= intColumn AndAlso objPair.Key.X <= intColumn2 Then
                    objPair.Value.BackColor = Color.Empty
                End If
            Next
            objSheet.fnChanged(blnHeader)
        End Sub
    End Class

End Namespace
