' FarPoint Spread for Windows Forms のシート（SheetView）の代替。
' このプロジェクト用に書いたもので、ベンダーのコードではない。
' シートがセルの値と書式を持ち、FpSpread はそれを画面のグリッドに映す。
Namespace FarPoint.Win.Spread

    ''' <summary>
    ''' セル 1 つ分の値と書式。Color.Empty と Nothing は「設定なし」（列の設定に従う）。
    ''' </summary>
    Friend Class clsCellData
        Friend Value As Object
        Friend ForeColor As Color
        Friend BackColor As Color
        Friend Locked As Boolean?
        Friend CellType As Global.FarPoint.Win.Spread.CellType.BaseCellType
    End Class

    Public Class SheetView
        Implements ISupportInitialize

        Private Const DEF_ROW_COUNT As Integer = 500
        Private Const DEF_COLUMN_COUNT As Integer = 26

        '表示している FpSpread（無ければ Nothing）
        Friend objOwner As FpSpread
        'キーは Point(列, 行)
        Friend ReadOnly objData As New Dictionary(Of Point, clsCellData)
        Friend ReadOnly objHeaderData As New Dictionary(Of Point, clsCellData)
        Friend ReadOnly objColumnList As New List(Of Column)
        Private intRowCount As Integer
        Private intActiveRow As Integer
        Private intActiveColumn As Integer

        Private objCells As Cells
        Private objColumns As Columns
        Private objRows As Rows
        Private objColumnHeader As ColumnHeader
        Private objRowHeader As RowHeader
        Private objColumnFooter As ColumnFooter
        Private objFilterBar As FilterBar

        Public Property SheetName As String
        Public Property ReferenceStyle As Model.ReferenceStyle
        Public Property LockBackColor As Color
        Public Property Protect As Boolean
        Public Property SelectionForeColor As Color
        Public Property OperationMode As OperationMode
        Public ReadOnly Property DefaultStyle As New StyleInfo()
        Public ReadOnly Property ColumnFooterSheetCornerStyle As New StyleInfo()
        Public ReadOnly Property FilterBarHeaderStyle As New StyleInfo()
        Public ReadOnly Property SheetCornerStyle As New StyleInfo()

        Public Sub New()
            Reset()
        End Sub

        ''' <summary>
        ''' 値・書式・行数・列数をすべて既定に戻す（デザイナが最初に呼ぶ）。
        ''' </summary>
        Public Sub Reset()
            objData.Clear()
            objHeaderData.Clear()
            objColumnList.Clear()
            objCells = New Cells(Me, False)
            objColumns = New Columns(Me)
            objRows = New Rows()
            objColumnHeader = New ColumnHeader(Me)
            objRowHeader = New RowHeader()
            objColumnFooter = New ColumnFooter()
            objFilterBar = New FilterBar()
            SheetName = ""
            ReferenceStyle = Model.ReferenceStyle.A1
            LockBackColor = Color.Empty
            ' Protect starts False here, whereas in Spread it defaults to True; so in this stub a
            ' Locked cell stays editable on a sheet that never sets Protect (see fnIsLocked).
            Protect = False
            SelectionForeColor = Color.Empty
            OperationMode = OperationMode.Normal
            intRowCount = DEF_ROW_COUNT
            intActiveRow = 0
            intActiveColumn = 0
            ColumnCount = DEF_COLUMN_COUNT
        End Sub

        Public ReadOnly Property Cells As Cells
            Get
                Return objCells
            End Get
        End Property

        Public ReadOnly Property Columns As Columns
            Get
                Return objColumns
            End Get
        End Property

        Public ReadOnly Property Rows As Rows
            Get
                Return objRows
            End Get
        End Property

        Public ReadOnly Property ColumnHeader As ColumnHeader
            Get
                Return objColumnHeader
            End Get
        End Property

        Public ReadOnly Property RowHeader As RowHeader
            Get
                Return objRowHeader
            End Get
        End Property

        Public ReadOnly Property ColumnFooter As ColumnFooter
            Get
                Return objColumnFooter
            End Get
        End Property

        Public ReadOnly Property FilterBar As FilterBar
            Get
                Return objFilterBar
            End Get
        End Property

        ''' <summary>
        ''' 行数。減らすと消えた行の値も消える（増やし直すと空の行になる）。
        ''' </summary>
        Public Property RowCount As Integer
            Get
                Return intRowCount
            End Get
            Set(value As Integer)
                intRowCount = value
                For Each objKey As Point In objData.Keys.Where(Function(k) k.Y >= value).ToList()
                    objData.Remove(objKey)
                Next
                If objOwner IsNot Nothing Then objOwner.fnSyncRows()
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return objColumnList.Count
            End Get
            Set(value As Integer)
                Do While objColumnList.Count < value
                    objColumnList.Add(New Column() With {.objSheet = Me})
                Loop
                If objColumnList.Count > value Then objColumnList.RemoveRange(value, objColumnList.Count - value)
                For Each objKey As Point In objData.Keys.Where(Function(k) k.X >= value).ToList()
                    objData.Remove(objKey)
                Next
                If objOwner IsNot Nothing Then objOwner.fnSyncLayout()
            End Set
        End Property

        Public ReadOnly Property ActiveRowIndex As Integer
            Get
                Return intActiveRow
            End Get
        End Property

        Public ReadOnly Property ActiveColumnIndex As Integer
            Get
                Return intActiveColumn
            End Get
        End Property

        ''' <summary>
        ''' アクティブセルを移す。コードからの移動なので LeaveCell は起きない。
        ''' </summary>
        Public Sub SetActiveCell(ByVal row As Integer, ByVal column As Integer)
            intActiveRow = row
            intActiveColumn = column
            If objOwner IsNot Nothing Then objOwner.fnSyncActiveCell()
        End Sub

        '画面のグリッドで移ったとき（FpSpread から）
        Friend Sub fnSetActive(ByVal row As Integer, ByVal column As Integer)
            intActiveRow = row
            intActiveColumn = column
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

#Region "FpSpread とセルが使うもの"
        Friend Function fnCellData(ByVal blnHeader As Boolean, ByVal row As Integer, ByVal column As Integer, ByVal blnCreate As Boolean) As clsCellData
            Dim objDict As Dictionary(Of Point, clsCellData) = If(blnHeader, objHeaderData, objData)
            Dim objKey As New Point(column, row)
            Dim objCell As clsCellData = Nothing
            If Not objDict.TryGetValue(objKey, objCell) AndAlso blnCreate Then
                objCell = New clsCellData
                objDict.Add(objKey, objCell)
            End If
            Return objCell
        End Function

        'セルの変更を画面へ（見出しなら列の作り直し）
        Friend Sub fnChanged(ByVal blnHeader As Boolean)
            If objOwner Is Nothing Then Exit Sub
            If blnHeader Then
                objOwner.fnSyncLayout()
            Else
                objOwner.fnRepaint()
            End If
        End Sub

        'セル型はセル、列、標準の順に決まる
        Friend Function fnCellType(ByVal row As Integer, ByVal column As Integer) As Global.FarPoint.Win.Spread.CellType.BaseCellType
            Dim objCell As clsCellData = fnCellData(False, row, column, False)
            If objCell IsNot Nothing AndAlso objCell.CellType IsNot Nothing Then Return objCell.CellType
            If column < objColumnList.Count AndAlso objColumnList(column).CellType IsNot Nothing Then Return objColumnList(column).CellType
            Return Global.FarPoint.Win.Spread.CellType.BaseCellType.objStandard
        End Function

        Friend Function fnText(ByVal row As Integer, ByVal column As Integer) As String
            Dim objCell As clsCellData = fnCellData(False, row, column, False)
            Return fnCellType(row, column).fnText(If(objCell Is Nothing, Nothing, objCell.Value))
        End Function

        '保護されたシートのロックされたセルと、読み取り専用のシートは編集できない
        Friend Function fnIsLocked(ByVal row As Integer, ByVal column As Integer) As Boolean
            Dim objCell As clsCellData = fnCellData(False, row, column, False)
            Dim blnLocked As Boolean
            If objCell IsNot Nothing AndAlso objCell.Locked.HasValue Then
                blnLocked = objCell.Locked.Value
            Else
                blnLocked = objColumnList(column).Locked
            End If
            Return OperationMode = OperationMode.ReadOnly OrElse (Protect AndAlso blnLocked)
        End Function

        '背景色はセル、ロック色、列の順。どれも無ければ Color.Empty
        Friend Function fnBackColor(ByVal row As Integer, ByVal column As Integer) As Color
            Dim objCell As clsCellData = fnCellData(False, row, column, False)
            If objCell IsNot Nothing AndAlso Not objCell.BackColor.IsEmpty Then Return objCell.BackColor
            If Protect AndAlso Not LockBackColor.IsEmpty AndAlso fnIsLocked(row, column) Then Return LockBackColor
            Return objColumnList(column).BackColor
        End Function

        Friend Function fnForeColor(ByVal row As Integer, ByVal column As Integer) As Color
            Dim objCell As clsCellData = fnCellData(False, row, column, False)
            If objCell IsNot Nothing AndAlso Not objCell.ForeColor.IsEmpty Then Return objCell.ForeColor
            Return objColumnList(column).ForeColor
        End Function

        ''' <summary>
        ''' ユーザーが打った文字をセルの値にする。表示が変わったときだけ True。
        ''' 受け付けない入力（数値セルに文字など）は元の値のまま。
        ''' </summary>
        Friend Function fnUserEdit(ByVal row As Integer, ByVal column As Integer, ByVal text As String) As Boolean
            Dim objType As Global.FarPoint.Win.Spread.CellType.BaseCellType = fnCellType(row, column)
            Dim objValue As Object = Nothing
            If Not objType.fnParse(text, objValue) Then Return False
            If objType.fnText(objValue) = fnText(row, column) Then Return False
            fnCellData(False, row, column, True).Value = objValue
            Return True
        End Function

        '列見出しの文字は見出しセル、なければ列の Label
        Friend Function fnHeaderText(ByVal column As Integer) As String
            ' A column with no header value and no Label shows an empty header in this stub,
            ' because Label starts as an empty string; Spread instead shows automatic letter
            ' headers (A, B, C and so on) by default.
            Dim objCell As clsCellData = fnCellData(True, 0, column, False)
            If objCell IsNot Nothing AndAlso objCell.Value IsNot Nothing Then Return Convert.ToString(objCell.Value)
            Return objColumnList(column).Label
        End Function

        Friend Function fnHeaderForeColor(ByVal column As Integer) As Color
            Dim objCell As clsCellData = fnCellData(True, 0, column, False)
            Return If(objCell Is Nothing, Color.Empty, objCell.ForeColor)
        End Function
#End Region

    End Class

End Namespace
