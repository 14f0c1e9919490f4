Imports System.Reflection
Imports FarPoint.Win.Spread

'相手先一覧（JH00_6.exe）
Public Class JH00Tests

    'プログラムの開始（My.Application の OnCreateMainForm）が作るメイン フォーム
    Private Shared Function StartMainForm() As Form
        ' Reaches the Visual Basic My.Application object through the non-public static
        ' MyProject.Application property and invokes its OnCreateMainForm, as program start does.
        ' It then reads back the MainForm that call assigned, so the form is built exactly as when
        ' the program starts rather than by constructing it directly.
        Dim asm = GetType(JH00.frmAllAitesaki).Assembly
        Dim app = asm.GetType("JH00.My.MyProject").GetProperty("Application", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        app.GetType().GetMethod("OnCreateMainForm", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(app, Nothing)
        Return CType(app.GetType().GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(app), Form)
    End Function

    ''' <summary>
    ''' Two members, 123 and 456, each with term 1. Member 123's counterparties are inserted with
    ''' account 1500 before 1300, so a list that begins with 1300 shows the form does the ordering.
    ''' Member 456's row must not appear at all.
    ''' </summary>
    Private Shared Sub AddMembers()
        NewDatabase()
        Exec("INSERT INTO MST_KAIINN (KAIINN_NO, KAIINN_SNO, KAIINN_NEN, KAIINN_KISYUBI) VALUES (123, 1, 2024, 101)")
        Exec("INSERT INTO MST_KAIINN (KAIINN_NO, KAIINN_SNO, KAIINN_NEN, KAIINN_KISYUBI) VALUES (456, 1, 2024, 101)")
        Exec("INSERT INTO MST_AITESAKI (KAIINN_NO, KAIINN_SNO, KAMOKU_CD, AITESAKI_CD, AITESAKI_NAME, KAMOKU_KISYUZAN) VALUES (123, 1, 1500, 2, '乙商店', 0)")
        Exec("INSERT INTO MST_AITESAKI (KAIINN_NO, KAIINN_SNO, KAMOKU_CD, AITESAKI_CD, AITESAKI_NAME, KAMOKU_KISYUZAN) VALUES (123, 1, 1300, 1, '甲銀行', 250000)")
        Exec("INSERT INTO MST_AITESAKI (KAIINN_NO, KAIINN_SNO, KAMOKU_CD, AITESAKI_CD, AITESAKI_NAME, KAMOKU_KISYUZAN) VALUES (456, 1, 1300, 1, '他会員の銀行', 9)")
    End Sub

    <Fact>
    Public Sub 会員の相手先だけを科目コード順に一覧する()
        AddMembers()
        OnUiThread(
            Sub()
                Dim frm = StartMainForm()
                ShowForm(frm)
                Dim sheet = CType(Field(frm, "sprdAite"), FpSpread).Sheets(0)
                Assert.Equal(2, sheet.RowCount)
                ' CStr turns each cell value into text so numeric and text columns compare alike.
                ' Row 0 must be the 1300 account even though it was inserted second.
                Assert.Equal({"1300", "1", "甲銀行", "250000"}, {0, 1, 2, 3}.Select(Function(c) CStr(sheet.Cells(0, c).Value)))
                Assert.Equal({"1500", "2", "乙商店"}, {0, 1, 2}.Select(Function(c) CStr(sheet.Cells(1, c).Value)))
                CType(Field(frm, "cmdClose"), Button).PerformClick()
                Assert.True(frm.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Public Sub 読めないデータベースではメッセージを出して閉じる()
        AddMembers()
        ' With the counterparty table dropped the form cannot read its data. Only the last message
        ' text is checked, together with the form having been disposed.
        Exec("DROP TABLE MST_AITESAKI")
        OnUiThread(
            Sub()
                Dim frm As Form = Nothing
                Dim texts = Messages(Sub()
                                         frm = StartMainForm()
                                         ShowForm(frm)
                                     End Sub)
                Assert.Equal("データを表示できません。", texts.Last())
                Assert.True(frm.IsDisposed)
            End Sub)
    End Sub

End Class
