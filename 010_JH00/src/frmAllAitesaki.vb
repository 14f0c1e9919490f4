' On load, the form reads the current member's rows from MST_AITESAKI in the Access database
' beside the executable and fills the spread's first sheet, ordered by kamoku_cd then aitesaki_cd.
' If loading fails, Load shows the exception message and sets LoadErrFlg. Shown then reports that
' nothing can be displayed and disposes the form.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Public Class frmAllAitesaki

    ''' <summary>
    ''' Set only in Load's Catch block and read in Shown. It defaults to False, so a successful load
    ''' leaves the form open.
    ''' </summary>
    Dim LoadErrFlg As Boolean

    Private Sub frmAllAitesaki_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim cnDB As New OleDbConnection
        Dim myReader As OleDbDataReader
        Dim aCom As OleDbCommand
        Dim strSQL As String
        Dim sprdSAitesaki As SheetView

        sprdSAitesaki = sprdAite.Sheets(0)

        cnDB.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\aoiro6_h.mdb"

        Me.Text = "相手先一覧"

        strSQL = "Select * from MST_AITESAKI"
        strSQL = strSQL & "  Where KAIINN_NO=?"
        strSQL = strSQL & " and KAIINN_SNO=?"
        strSQL = strSQL & " order by kamoku_cd,aitesaki_cd"

        ' Starting from zero lets the loop add one row per record and write to index RowCount - 1.
        ' For example, the third record raises RowCount to 3 and fills row 2.
        sprdSAitesaki.RowCount = 0

        Try
            cnDB.Open()

            aCom = New OleDbCommand(strSQL, cnDB)
            ' OleDb binds ? placeholders by position, not by name, so these two parameters must
            ' stay in the same order as KAIINN_NO and KAIINN_SNO in the WHERE clause.
            aCom.Parameters.AddWithValue("@KAIINN_NO", commonApp.objKaiinn.KaiinnNo)
            aCom.Parameters.AddWithValue("@KAIINN_SNO", commonApp.objKaiinn.KaiinnSno)
            myReader = aCom.ExecuteReader

            Do While myReader.Read
                sprdSAitesaki.RowCount = sprdSAitesaki.RowCount + 1
                sprdSAitesaki.Cells(sprdSAitesaki.RowCount - 1, 0).Value = common.NCK(myReader("KAMOKU_CD").ToString, "0")
                sprdSAitesaki.Cells(sprdSAitesaki.RowCount - 1, 1).Value = common.NCK(myReader("AITESAKI_CD").ToString, "0")
                sprdSAitesaki.Cells(sprdSAitesaki.RowCount - 1, 2).Value = common.NCK(myReader("AITESAKI_NAME").ToString, "")
                sprdSAitesaki.Cells(sprdSAitesaki.RowCount - 1, 3).Value = common.NCK(myReader("KAMOKU_KISYUZAN").ToString, "0")
            Loop

        Catch ex As Exception
            MessageBox.Show(ex.Message, "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If cnDB.State = ConnectionState.Open Then
                cnDB.Close()
            End If
            LoadErrFlg = True
            Exit Sub
        End Try

        ' This is reached only after every record has been read, because the Catch block exits the
        ' sub early.
        cnDB.Close()

        Me.ActiveControl = cmdClose
    End Sub

    Private Sub frmAllAitesaki_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If LoadErrFlg = True Then
            MessageBox.Show("データを表示できません。", "青色会計ソフトVer6.0", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Dispose()
        End If
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Dispose()
    End Sub

End Class
