Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Viewer.Win
Imports Mono.Data.Sqlite

'テスト用の補助：各プログラムと同じフォルダ（Application.StartupPath）にデータベースを作り、
'フォームを専用のスレッドで動かし、メッセージボックスを閉じてその文言を集める。
Public Module TestSupport

    ''' <summary>
    ''' The database, its SQL script and the print folder are all located from this folder, so the
    ''' tests and the program under test find the same files only when both run from it.
    ''' </summary>
    Public ReadOnly Property AppDir As String
        Get
            Return Application.StartupPath
        End Get
    End Property

    'aoiro6_h.sql から空のデータベースを作り直す
    Public Sub NewDatabase()
        ' The -wal and -shm companion files are deleted together with the database, so a leftover
        ' write-ahead log from an earlier run cannot be applied to the new file.
        Dim path As String = IO.Path.Combine(AppDir, "aoiro6_h.mdb")
        For Each f In {path, path & "-wal", path & "-shm"}
            If File.Exists(f) Then File.Delete(f)
        Next
        ' Opening a connection to a missing file creates it empty; the whole script text is then
        ' sent as one command.
        Using cn As New SqliteConnection("Data Source=" & path)
            cn.Open()
            Using cmd As New SqliteCommand(File.ReadAllText(IO.Path.Combine(AppDir, "aoiro6_h.sql")), cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Function Connect() As SqliteConnection
        ' Every helper opens its own short-lived connection in WAL mode, so reads here are not
        ' blocked while another connection writes to the same file.
        Dim cn As New SqliteConnection("Data Source=" & IO.Path.Combine(AppDir, "aoiro6_h.mdb") & ";Journal Mode=WAL")
        cn.Open()
        Return cn
    End Function

    '? の値を順に渡して SQL を実行する
    Public Sub Exec(sql As String, ParamArray values() As Object)
        ' Parameters are unnamed and added in order, so the n-th value binds to the n-th ?. For
        ' example, Exec("UPDATE t SET a=? WHERE id=?", 5, 1) binds 5 to a and 1 to id.
        Using cn = Connect(), cmd As New SqliteCommand(sql, cn)
            For Each v In values
                cmd.Parameters.Add(New SqliteParameter With {.Value = v})
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Function Query(sql As String, ParamArray values() As Object) As DataTable
        Using cn = Connect(), cmd As New SqliteCommand(sql, cn)
            For Each v In values
                cmd.Parameters.Add(New SqliteParameter With {.Value = v})
            Next
            ' Load copies every row before the reader and connection are disposed, so the returned
            ' table stays usable afterwards.
            Dim tb As New DataTable
            Using dr = cmd.ExecuteReader()
                tb.Load(dr)
            End Using
            Return tb
        End Using
    End Function

    'フォームの処理は STA の専用スレッドで行う（既定のインスタンスはスレッドごとなので、テストごとに新しくなる）
    Public Sub OnUiThread(body As Action)
        ' The worker thread writes this and the caller reads it only after Join, so the result is
        ' seen.
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                Finally
                                    '開いたままのフォームを閉じ、後のテストの画面に残さない
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        ' OpenForms is copied to a list first because disposing a
                                        ' form removes it from that collection while it is being
                                        ' walked.
                                        f.Dispose()
                                    Next
                                    Application.DoEvents()
                                End Try
                            End Sub)
        ' Windows Forms controls and dialogs need a single-threaded apartment, and a new thread is
        ' not one by default.
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        ' Join blocks until body and the cleanup have both finished, so the test stays
        ' synchronous.
        t.Join()
        If failure IsNot Nothing Then
            ' The original exception is kept as InnerException, with its stack trace, when it is
            ' rethrown on the test thread.
            Throw New TargetInvocationException(failure.Message, failure)
        End If
    End Sub

    'プログラムの既定のインスタンス（My.Forms.xxx）を返す
    Public Function DefaultForm(program As Assembly, formName As String) As Form
        ' The root namespace differs per program, so it is taken from the generated MyProject
        ' type; First throws if no such type exists.
        Dim root As String = program.GetTypes().First(Function(t) t.Name = "MyProject").Namespace
        Dim forms As Object = program.GetType(root & ".MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        ' formName must match the form's property name under My.Forms.
        Return CType(forms.GetType().GetProperty(formName).GetValue(forms), Form)
    End Function

    Public Function Field(obj As Object, name As String) As Object
        Dim t As Type = obj.GetType()
        ' Each class level is searched with DeclaredOnly, because private members of a base class
        ' are not found through the derived type. At each level a property wins over a field of
        ' the same name.
        Do While t IsNot Nothing
            Dim p = t.GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
            If p IsNot Nothing Then Return p.GetValue(obj)
            Dim f = t.GetField(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
            If f IsNot Nothing Then Return f.GetValue(obj)
            t = t.BaseType
        Loop
        Throw New MissingMemberException(obj.GetType().Name, name)
    End Function

    'Control の Protected な OnXxx を呼んでイベントを起こす
    Public Sub Raise(ctl As Object, method As String, e As EventArgs)
        ' The overload is chosen by the exact runtime type of e, so a MouseEventArgs argument
        ' selects an OnXxx that takes MouseEventArgs.
        ctl.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, {e.GetType()}, Nothing).Invoke(ctl, {e})
    End Sub

    Public Sub Click(button As Button)
        button.PerformClick()
    End Sub

    ''' <summary>
    ''' body の間に出たメッセージボックスを閉じ、その文言を順に返す。answers は順に返す答え（無ければ OK）。
    ''' </summary>
    Public Function Messages(body As Action, ParamArray answers() As DialogResult) As List(Of String)
        Dim texts As New List(Of String)
        ' One answer is used per message box, in the order the boxes appear. With answers Yes, No
        ' and three boxes, the boxes get Yes, No and OK.
        Dim queue As New Queue(Of DialogResult)(answers)
        WhileOpen(body, Sub(f)
                            If f.GetType().Name = "MessageBoxForm" Then
                                texts.Add(CStr(Field(f, "msgbox_text")))
                                ' Setting DialogResult closes the modal box and ends its
                                ' ShowDialog call, so body continues.
                                f.DialogResult = If(queue.Count > 0, queue.Dequeue(), DialogResult.OK)
                            End If
                        End Sub)
        Return texts
    End Function

    ''' <summary>
    ''' body の間、見えているフォームを 50ms ごとに handle へ渡す（handle は要るものを選んで閉じる）。
    ''' handle の間はタイマーを止め、handle の中の処理で同じフォームを二度渡さない。
    ''' </summary>
    Public Sub WhileOpen(body As Action, handle As Action(Of Form))
        ' Modal dialogs opened by body pump this thread's message loop, so ticks still reach
        ' handle while body waits in ShowDialog.
        Dim tm As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                tm.Stop()
                                ' The list is copied because handle may close forms while they are
                                ' being walked.
                                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                    If f.Visible Then handle(f)
                                Next
                                tm.Start()
                            End Sub
        tm.Start()
        Try
            body()
        Finally
            ' The timer is stopped even when body throws, so no tick fires later on this thread.
            tm.Stop()
            tm.Dispose()
        End Try
    End Sub

    'フォームを表示して Load を走らせる
    Public Sub ShowForm(f As Form)
        f.Show()
        Application.DoEvents()
    End Sub

    'ボタンを押し、開いたプレビューのページを取って閉じる（開かなければ Nothing）。大きさを変えたフォームにビューアが収まることも確かめる
    Public Function Preview(frm As Form, button As String) As List(Of Page)
        ' Stays Nothing when no FrmPreview becomes visible during the click.
        Dim pages As List(Of Page) = Nothing
        WhileOpen(Sub() CType(Field(frm, button), Button).PerformClick(),
                  Sub(f)
                      If f.GetType().Name = "FrmPreview" Then
                          Dim viewer = CType(Field(f, "ARViewer1"), Viewer)
                          ' The pages are read before the preview is closed.
                          pages = viewer.Document.Pages
                          'フォームの大きさを変えると、ビューアはその表示領域に収まる
                          f.Size = New Size(900, 600)
                          Assert.True(f.ClientRectangle.Contains(viewer.Bounds))
                          f.Close()
                      End If
                  End Sub)
        Return pages
    End Function

    Public Function Texts(p As Page) As List(Of String)
        ' One entry per text element, in the order Page.Texts holds them.
        Return p.Texts.Select(Function(t) t.Text).ToList()
    End Function

    Public Sub SetText(frm As Form, name As String, text As String)
        CType(Field(frm, name), TextBox).Text = text
    End Sub

    '印刷（print/ に書かれたページの画像）の枚数
    Public Function PrintedCount() As Integer
        Dim folder = IO.Path.Combine(AppDir, "print")
        ' Only .png files directly in the folder are counted, and 0 is returned before the folder
        ' exists, so a test can compare counts before and after printing.
        Return If(IO.Directory.Exists(folder), IO.Directory.GetFiles(folder, "*.png").Length, 0)
    End Function

End Module
