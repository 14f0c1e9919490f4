''' <summary>
''' Moves a Spread sheet's active cell, restoring the old cell's back color and coloring the new
''' active cell.
''' </summary>
Module Spread
    Public Sub sbSetActiveCell(ByVal sp As FarPoint.Win.Spread.SheetView, ByVal oldRow As Integer, ByVal oldColumn As Integer, ByVal newRow As Integer, ByVal newColumn As Integer, ByVal colorvalue As Color)
        sp.Cells(oldRow, oldColumn).ResetBackColor()
        sp.SetActiveCell(newRow, newColumn)
        ' Reads the sheet's active indexes after SetActiveCell, so the color goes on whichever
        ' cell the sheet actually made active.
        sp.Cells(sp.ActiveRowIndex, sp.ActiveColumnIndex).BackColor = colorvalue
    End Sub
End Module
