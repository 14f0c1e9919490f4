' FarPoint Spread for Windows Forms のコントロール（FpSpread）とその事象（LeaveCell・Change）の代替。
' このプロジェクト用に書いたもので、ベンダーのコードではない。
' 画面は中の DataGridView が受け持ち、値と書式はいつもシート（SheetView）から読む。
' グリッドのセル自体は値を持たない（表示は CellFormatting、入力は CellValueChanged でシートとやり取りする）。
Namespace FarPoint.Win.Spread

    Public Delegate Sub LeaveCellEventHandler(ByVal sender As Object, ByVal e As LeaveCellEventArgs)
    Public Delegate Sub ChangeEventHandler(ByVal sender As Object, ByVal e As ChangeEventArgs)
    Public Delegate Sub CellClickEventHandler(ByVal sender As Object, ByVal e As CellClickEventArgs)

    ''' <summary>
    ''' アクティブセルが移る前に起きる。Row/Column が今のセル、NewRow/NewColumn が移り先。
    ''' Cancel = True で今のセルに留まる。
    ''' </summary>
    Public Class LeaveCellEventArgs
        Inherits EventArgs

        Private ReadOnly intRow As Integer
        Private ReadOnly intColumn As Integer
        Private ReadOnly intNewRow As Integer
        Private ReadOnly intNewColumn As Integer

        Public Property Cancel As Boolean

        Friend Sub New(ByVal row As Integer, ByVal column As Integer, ByVal newRow As Integer, ByVal newColumn As Integer)
            intRow = row
            intColumn = column
            intNewRow = newRow
            intNewColumn = newColumn
        End Sub

        Public ReadOnly Property Row As Integer
            Get
                Return intRow
            End Get
        End Property

        Public ReadOnly Property Column As Integer
            Get
                Return intColumn
            End Get
        End Property

        Public ReadOnly Property NewRow As Integer
            Get
                Return intNewRow
            End Get
        End Property

        Public ReadOnly Property NewColumn As Integer
            Get
                Return intNewColumn
            End Get
        End Property
    End Class

    ''' <summary>
    ''' ユーザーがセルを編集して値が変わったあとに起きる。
    ''' </summary>
    Public Class ChangeEventArgs
        Inherits EventArgs

        Private ReadOnly intRow As Integer
        Private ReadOnly intColumn As Integer

        Friend Sub New(ByVal row As Integer, ByVal column As Integer)
            intRow = row
            intColumn = column
        End Sub

        Public ReadOnly Property Row As Integer
            Get
                Return intRow
            End Get
        End Property

        Public ReadOnly Property Column As Integer
            Get
                Return intColumn
            End Get
        End Property
    End Class

    ''' <summary>
    ''' セルをマウスでクリックしたときに起きる。Button は押したボタン。
    ''' </summary>
    Public Class CellClickEventArgs
        Inherits EventArgs

        Public ReadOnly Property Button As MouseButtons
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer

        Friend Sub New(ByVal button As MouseButtons, ByVal row As Integer, ByVal column As Integer)
            Me.Button = button
            Me.Row = row
            Me.Column = column
        End Sub
    End Class

    Public Class SheetViewCollection
        Private ReadOnly objOwner As FpSpread
        Private ReadOnly objList As New List(Of SheetView)

        Friend Sub New(ByVal owner As FpSpread)
            objOwner = owner
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As SheetView
            Get
                Return objList(index)
            End Get
        End Property

        ''' <summary>
        ''' Count is Friend here, so outside code cannot read the sheet count, whereas the Spread
        ''' SheetViewCollection has a public Count.
        ''' </summary>
        Friend ReadOnly Property Count As Integer
            Get
                Return objList.Count
            End Get
        End Property

        Public Sub AddRange(ByVal sheets() As SheetView)
            For Each objSheet As SheetView In sheets
                objSheet.objOwner = objOwner
                objList.Add(objSheet)
            Next
            objOwner.fnSyncLayout()
        End Sub
    End Class

    Public Class FpSpread
        Inherits Control
        Implements ISupportInitialize

        Private WithEvents objGrid As clsGrid
        Private WithEvents objEditor As TextBox
        Private ReadOnly objSheets As SheetViewCollection
        Private blnInit As Boolean
        Private blnEdited As Boolean
        Private blnClearing As Boolean
        Private blnNumericOnly As Boolean

        Public Event LeaveCell As LeaveCellEventHandler
        Public Event Change As ChangeEventHandler
        Public Event CellClick As CellClickEventHandler

        Public Sub New()
            'デザイナが BackColor に Color.Transparent を設定するため
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            objSheets = New SheetViewCollection(Me)
            objGrid = New clsGrid(Me)
            Controls.Add(objGrid)
        End Sub

        Public ReadOnly Property Sheets As SheetViewCollection
            Get
                Return objSheets
            End Get
        End Property

        '表示するのはいつも 1 枚目のシート
        Public ReadOnly Property ActiveSheet As SheetView
            Get
                ' ActiveSheet is read-only in this stub, whereas in Spread it can be assigned to
                ' switch sheets.
                Return If(objSheets.Count = 0, Nothing, objSheets(0))
            End Get
        End Property

        ''' <summary>
        ''' AutoClipboard is only stored: setting it False does not stop the inner DataGridView from
        ''' copying on Ctrl+C, whereas Spread turns its clipboard keys off.
        ''' </summary>
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property AutoClipboard As Boolean = True

        '打ち始めると元の文字を置き換える（グリッドもそう動くので値を持つだけ）
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property EditModeReplace As Boolean

        'スクロールバーはどちらも必要なときに出る（値を持つだけ）
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property VerticalScrollBarPolicy As ScrollBarPolicy

        ''' <summary>
        ''' row 行が表示域の中ほどに来るようスクロールする。アクティブセルは動かさない。
        ''' </summary>
        Public Sub ShowRow(ByVal rowViewportIndex As Integer, ByVal row As Integer, ByVal position As VerticalPosition)
            ' rowViewportIndex and position are ignored, and the row is always centred. The scroll
            ' is queued with BeginInvoke, so unlike in Spread it has not happened yet when ShowRow
            ' returns.
            If row < 0 OrElse row >= objGrid.RowCount OrElse Not objGrid.IsHandleCreated Then Exit Sub
            'LeaveCell の中から呼ばれても移動の途中でセルを動かさないよう、あとで行う
            objGrid.BeginInvoke(New Action(Of Integer)(AddressOf objGrid.fnShowRow), row)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            blnInit = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            blnInit = False
            fnSyncLayout()
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            objGrid.Focus()
        End Sub

        Protected Overrides Sub OnBackColorChanged(ByVal e As EventArgs)
            MyBase.OnBackColorChanged(e)
            If BackColor.A = 255 Then objGrid.BackgroundColor = BackColor
        End Sub

#Region "シートを画面のグリッドへ映す"
        ''' <summary>
        ''' 列（見出し・幅・書式）と行を組み直す。
        ''' </summary>
        Friend Sub fnSyncLayout()
            If blnInit OrElse objSheets.Count = 0 Then Exit Sub
            Dim objSheet As SheetView = ActiveSheet
            objGrid.blnNoEvent = True
            Try
                objGrid.Rows.Clear()
                objGrid.ColumnCount = objSheet.ColumnCount
                objGrid.ColumnHeadersVisible = objSheet.ColumnHeader.Visible
                objGrid.RowHeadersVisible = objSheet.RowHeader.Visible
                objGrid.RowTemplate.Height = CInt(objSheet.Rows.Default.Height)
                For iCol As Integer = 0 To objSheet.ColumnCount - 1
                    Dim objColumn As Column = objSheet.Columns.Get(iCol)
                    Dim objGridColumn As DataGridViewColumn = objGrid.Columns(iCol)
                    objGridColumn.SortMode = DataGridViewColumnSortMode.NotSortable
                    objGridColumn.HeaderText = objSheet.fnHeaderText(iCol)
                    objGridColumn.HeaderCell.Style.ForeColor = objSheet.fnHeaderForeColor(iCol)
                    objGridColumn.Width = CInt(objColumn.Width)
                    objGridColumn.Visible = objColumn.Visible
                    objGridColumn.DefaultCellStyle.Font = objColumn.Font
                    Select Case objColumn.HorizontalAlignment
                        Case CellHorizontalAlignment.Center
                            objGridColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                        Case CellHorizontalAlignment.Right
                            objGridColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        Case Else
                            objGridColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    End Select
                Next
            Finally
                objGrid.blnNoEvent = False
            End Try
            fnSyncRows()
        End Sub

        Friend Sub fnSyncRows()
            If blnInit OrElse objSheets.Count = 0 OrElse objGrid.ColumnCount = 0 Then Exit Sub
            objGrid.blnNoEvent = True
            Try
                objGrid.RowCount = ActiveSheet.RowCount
            Finally
                objGrid.blnNoEvent = False
            End Try
            fnSyncActiveCell()
        End Sub

        'シートのアクティブセルをグリッドの現在のセルにする（LeaveCell は起こさない）
        Friend Sub fnSyncActiveCell()
            If blnInit OrElse objSheets.Count = 0 Then Exit Sub
            Dim objSheet As SheetView = ActiveSheet
            If objSheet.ActiveRowIndex < 0 OrElse objSheet.ActiveRowIndex >= objGrid.RowCount OrElse
               objSheet.ActiveColumnIndex < 0 OrElse objSheet.ActiveColumnIndex >= objGrid.ColumnCount OrElse
               Not objGrid.Columns(objSheet.ActiveColumnIndex).Visible Then Exit Sub
            objGrid.blnNoEvent = True
            Try
                objGrid.CurrentCell = objGrid(objSheet.ActiveColumnIndex, objSheet.ActiveRowIndex)
            Finally
                objGrid.blnNoEvent = False
            End Try
        End Sub

        Friend Sub fnRepaint()
            objGrid.Invalidate()
        End Sub
#End Region

#Region "グリッドから（ユーザーの操作）"
        ''' <summary>
        ''' 現在のセルが (row, column) から (newRow, newColumn) へ移る前に呼ばれる。False なら移らない。
        ''' 編集中の文字は先にシートへ確定する（Change のあとに LeaveCell）。
        ''' </summary>
        Friend Function fnBeforeMove(ByVal row As Integer, ByVal column As Integer, ByVal newRow As Integer, ByVal newColumn As Integer) As Boolean
            If objGrid.blnNoEvent OrElse row < 0 OrElse column < 0 OrElse newRow < 0 OrElse newColumn < 0 Then Return True
            If row = newRow AndAlso column = newColumn Then Return True
            If objGrid.IsCurrentCellInEditMode AndAlso Not objGrid.EndEdit() Then Return False
            Dim e As New LeaveCellEventArgs(row, column, newRow, newColumn)
            RaiseEvent LeaveCell(Me, e)
            Return Not e.Cancel
        End Function

        ''' <summary>
        ''' Tab / Shift+Tab: TabStop が False の列と隠した列を飛ばして次（前）のセルへ。行の端では次（前）の行へ。
        ''' </summary>
        Friend Function fnTab(ByVal blnBack As Boolean) As Boolean
            If objSheets.Count = 0 OrElse objGrid.CurrentCell Is Nothing Then Return False
            Dim objSheet As SheetView = ActiveSheet
            Dim intStep As Integer = If(blnBack, -1, 1)
            Dim iRow As Integer = objGrid.CurrentCell.RowIndex
            Dim iCol As Integer = objGrid.CurrentCell.ColumnIndex
            Do
                iCol = iCol + intStep
                If iCol >= objGrid.ColumnCount Then
                    iCol = 0
                    iRow = iRow + 1
                ElseIf iCol < 0 Then
                    iCol = objGrid.ColumnCount - 1
                    iRow = iRow - 1
                End If
                If iRow < 0 OrElse iRow >= objGrid.RowCount Then Return False
            Loop Until objSheet.Columns.Get(iCol).TabStop AndAlso objSheet.Columns.Get(iCol).Visible
            objGrid.fnMoveTo(iCol, iRow)
            Return True
        End Function

        Private Sub objGrid_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles objGrid.CurrentCellChanged
            If objGrid.blnNoEvent OrElse objSheets.Count = 0 OrElse objGrid.CurrentCell Is Nothing Then Exit Sub
            ActiveSheet.fnSetActive(objGrid.CurrentCell.RowIndex, objGrid.CurrentCell.ColumnIndex)
        End Sub

        Private Sub objGrid_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles objGrid.CellFormatting
            If objSheets.Count = 0 OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
            Dim objSheet As SheetView = ActiveSheet
            e.Value = objSheet.fnText(e.RowIndex, e.ColumnIndex)
            e.FormattingApplied = True
            Dim objBack As Color = objSheet.fnBackColor(e.RowIndex, e.ColumnIndex)
            Dim objFore As Color = objSheet.fnForeColor(e.RowIndex, e.ColumnIndex)
            If Not objBack.IsEmpty Then e.CellStyle.BackColor = objBack
            If Not objFore.IsEmpty Then e.CellStyle.ForeColor = objFore
            '選択の色は付けない（アクティブセルの色はフォームのコードが BackColor で付ける）
            e.CellStyle.SelectionBackColor = e.CellStyle.BackColor
            e.CellStyle.SelectionForeColor = e.CellStyle.ForeColor
        End Sub

        Private Sub objGrid_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles objGrid.CellBeginEdit
            If objSheets.Count = 0 OrElse ActiveSheet.fnIsLocked(e.RowIndex, e.ColumnIndex) Then e.Cancel = True
        End Sub

        Private Sub objGrid_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles objGrid.EditingControlShowing
            Dim objType As Global.FarPoint.Win.Spread.CellType.BaseCellType = ActiveSheet.fnCellType(objGrid.CurrentCell.RowIndex, objGrid.CurrentCell.ColumnIndex)
            objEditor = TryCast(e.Control, TextBox)
            If objEditor Is Nothing Then Exit Sub
            objEditor.MaxLength = objType.fnMaxLength()
            blnNumericOnly = objType.fnNumericOnly()
        End Sub

        Private Sub objEditor_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles objEditor.KeyPress
            If blnNumericOnly AndAlso Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then e.Handled = True
        End Sub

        ' 確定した文字をシートの値にし、グリッドのセルは空に戻す（値はシートだけが持つ）
        Private Sub objGrid_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles objGrid.CellValueChanged
            If blnClearing OrElse objSheets.Count = 0 OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
            Dim objCell As DataGridViewCell = objGrid(e.ColumnIndex, e.RowIndex)
            Dim sText As String = Convert.ToString(objCell.Value)
            blnClearing = True
            objCell.Value = Nothing
            blnClearing = False
            If ActiveSheet.fnUserEdit(e.RowIndex, e.ColumnIndex, sText) Then blnEdited = True
        End Sub

        Private Sub objGrid_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles objGrid.CellMouseClick
            ' Header clicks (index -1) raise no CellClick here, whereas Spread also raises it for
            ' header cells and flags them in its event arguments.
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
            RaiseEvent CellClick(Me, New CellClickEventArgs(e.Button, e.RowIndex, e.ColumnIndex))
        End Sub

        ''' <summary>
        ''' Delete キー：編集中でなければ今のセルの値を消し、打って消したときと同じく Change を起こす。
        ''' </summary>
        Friend Function fnClearCell() As Boolean
            Dim objCell As DataGridViewCell = objGrid.CurrentCell
            If objSheets.Count = 0 OrElse objCell Is Nothing OrElse objGrid.IsCurrentCellInEditMode OrElse
               ActiveSheet.fnIsLocked(objCell.RowIndex, objCell.ColumnIndex) Then Return False
            If ActiveSheet.fnUserEdit(objCell.RowIndex, objCell.ColumnIndex, "") Then
                objGrid.InvalidateCell(objCell)
                RaiseEvent Change(Me, New ChangeEventArgs(objCell.RowIndex, objCell.ColumnIndex))
            End If
            Return True
        End Function

        Private Sub objGrid_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles objGrid.CellEndEdit
            If Not blnEdited Then Exit Sub
            blnEdited = False
            RaiseEvent Change(Me, New ChangeEventArgs(e.RowIndex, e.ColumnIndex))
        End Sub
#End Region

    End Class

    ''' <summary>
    ''' FpSpread の中のグリッド。セルの移動を FpSpread に確かめてから行う。
    ''' </summary>
    Friend Class clsGrid
        Inherits DataGridView

        Private ReadOnly objSpread As FpSpread
        'コードによる移動や作り直しの間は LeaveCell を起こさず、シートのアクティブセルも変えない
        Friend blnNoEvent As Boolean

        Friend Sub New(ByVal spread As FpSpread)
            objSpread = spread
            Dock = DockStyle.Fill
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            MultiSelect = False
            SelectionMode = DataGridViewSelectionMode.CellSelect
            EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            EnableHeadersVisualStyles = False
        End Sub

        '作られたときと BindingContext が変わったとき、グリッドは先頭のセルへ移るので、シートのアクティブセルへ戻す
        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            blnNoEvent = True
            MyBase.OnHandleCreated(e)
            blnNoEvent = False
            objSpread.fnSyncActiveCell()
        End Sub

        Protected Overrides Sub OnBindingContextChanged(ByVal e As EventArgs)
            blnNoEvent = True
            MyBase.OnBindingContextChanged(e)
            blnNoEvent = False
            objSpread.fnSyncActiveCell()
        End Sub

        'Mono のグリッドは今のセルをクリックすると編集を始めるので、クリックはカーソルを移すだけにする（編集は打鍵か F2 で始まる）
        Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer, ByVal setAnchorCellAddress As Boolean, ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
            If Not objSpread.fnBeforeMove(CurrentCellAddress.Y, CurrentCellAddress.X, rowIndex, columnIndex) Then Return False
            Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, False)
        End Function

        Friend Sub fnMoveTo(ByVal columnIndex As Integer, ByVal rowIndex As Integer)
            If SetCurrentCellAddressCore(columnIndex, rowIndex, True, True, False) AndAlso Not CurrentCell.Displayed Then
                FirstDisplayedCell = CurrentCell
            End If
        End Sub

        ' row 行が中ほどに見えるようスクロールする。Mono のグリッドは FirstDisplayedScrollingRowIndex では
        ' スクロールしないので、現在のセルを row の上下へ動かして（動かすとスクロールする）から元のセルへ戻す
        Friend Sub fnShowRow(ByVal row As Integer)
            If row >= RowCount OrElse ColumnCount = 0 Then Exit Sub
            Dim objOld As Point = CurrentCellAddress
            Dim intCol As Integer = Math.Max(objOld.X, 0)
            Dim intHalf As Integer = DisplayedRowCount(False) \ 2
            blnNoEvent = True
            Try
                CurrentCell = Me(intCol, Math.Max(0, row - intHalf))
                CurrentCell = Me(intCol, Math.Min(RowCount - 1, row + intHalf))
                If objOld.Y >= 0 Then SetCurrentCellAddressCore(objOld.X, objOld.Y, True, False, False)
            Finally
                blnNoEvent = False
            End Try
        End Sub

        Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
            If (keyData And Not Keys.Shift) = Keys.Tab AndAlso objSpread.fnTab(keyData <> Keys.Tab) Then Return True
            If keyData = Keys.Escape AndAlso IsCurrentCellInEditMode Then
                ' Mono のグリッドは Esc で編集をやめるとフォーカスを戻さず、キーが効かなくなるので戻す
                Dim blnRet As Boolean = MyBase.ProcessDialogKey(keyData)
                Focus()
                Return blnRet
            End If
            Return MyBase.ProcessDialogKey(keyData)
        End Function

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            If keyData = Keys.Delete AndAlso objSpread.fnClearCell() Then Return True
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
            If (e.KeyData And Not Keys.Shift) = Keys.Tab AndAlso objSpread.fnTab(e.Shift) Then Return True
            Return MyBase.ProcessDataGridViewKey(e)
        End Function
    End Class

End Namespace
