Imports System.IO
Imports System.Threading

''' <summary>
''' What every test shares: one STA thread that runs the program's forms (My.Forms' default instances
''' belong to the thread that made them), and the SQL Server stand-in on a fresh database per test.
''' </summary>
Public Module UI
    Private host As Control
    Private server As SqlServer.TdsServer
    Private ReadOnly replies As New Queue(Of String)
    ''' <summary>The captions and texts of the modal prompts answered so far.</summary>
    Public ReadOnly Prompts As New List(Of String)
    ''' <summary>Exceptions that escaped the program's event handlers.</summary>
    Public ReadOnly Errors As New List(Of Exception)

    Private Sub StartThread()
        Dim ready As New ManualResetEvent(False)
        Dim failure As Exception = Nothing
        Dim t As New Thread(
            Sub()
                Try
                    AddHandler Application.ThreadException, Sub(s, e) Errors.Add(e.Exception)
                    host = New Control()
                    host.CreateControl()
                    Dim answerer As New System.Windows.Forms.Timer With {.Interval = 50}
                    AddHandler answerer.Tick, AddressOf AnswerPrompt
                    answerer.Start()
                Catch ex As Exception
                    host = Nothing
                    failure = ex
                    Return
                Finally
                    ready.Set()
                End Try
                Application.Run()
            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
        ' Without an X display (see the README's command) the tests fail here rather than wait forever.
        If failure IsNot Nothing Then Throw failure
    End Sub

    Public Sub Run(ByVal action As Action)
        host.Invoke(action)
    End Sub

    Public Function Run(Of T)(ByVal f As Func(Of T)) As T
        Return DirectCast(host.Invoke(f), T)
    End Function

    ''' <summary>
    ''' Queues the answers to the next modal prompts: a button's text, or "=text" to type into the
    ''' prompt's box before pressing its OK (or Open) button.
    ''' </summary>
    Public Sub Answer(ParamArray answers() As String)
        SyncLock replies
            For Each a In answers
                replies.Enqueue(a)
            Next
        End SyncLock
    End Sub

    Private Sub AnswerPrompt(sender As Object, e As EventArgs)
        Dim dialog = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If dialog Is Nothing Then Return
        Dim reply As String
        SyncLock replies
            If replies.Count = 0 Then Return
            reply = replies.Dequeue()
        End SyncLock
        Prompts.Add(dialog.Text & ": " & PromptText(dialog))
        Dim press = reply
        If reply.StartsWith("=") Then
            Dim box = AllControls(dialog).First(Function(c) TypeOf c Is TextBox OrElse TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle <> ComboBoxStyle.DropDownList)
            box.Text = reply.Substring(1)
            press = If(AllControls(dialog).OfType(Of Button)().Any(Function(b) Plain(b.Text) = "Open"), "Open", "OK")
        End If
        AllControls(dialog).OfType(Of Button)().First(Function(b) Plain(b.Text) = press).PerformClick()
    End Sub

    Private Function Plain(ByVal s As String) As String
        Return s.Replace("&", "")
    End Function

    ''' <summary>The text a prompt shows: its labels, or the message Mono's MessageBox draws itself.</summary>
    Private Function PromptText(ByVal dialog As Form) As String
        Dim field = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If field IsNot Nothing Then Return CStr(field.GetValue(dialog))
        Return String.Join(" ", AllControls(dialog).OfType(Of Label)().Select(Function(l) l.Text))
    End Function

    Public Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>Opens a form of company 1 through the main window's bar item, with the company set as ChooseCompany sets it.</summary>
    Public Sub OpenFromMainWindow(ByVal item As Func(Of LPO_system.frmMDIParent, DevExpress.XtraBars.BarButtonItem))
        Dim main = LPO_system.My.MyProject.Forms.frmMDIParent
        main.companyid.Text = "1"
        main.Show()
        item(main).PerformClick()
    End Sub

    ''' <summary>A user's click on a grid cell: its row becomes the focused row, and a button cell raises ButtonClick.</summary>
    Public Sub ClickCell(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal row As Integer, ByVal fieldName As String)
        Dim grid = view.GridControl.Controls.OfType(Of DataGridView)().First()
        Dim column = grid.Columns.Cast(Of DataGridViewColumn)().First(Function(c) CType(c.Tag, DevExpress.XtraGrid.Columns.GridColumn).FieldName = fieldName)
        view.FocusedRowHandle = row
        GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(column.Index, row)})
    End Sub

    ''' <summary>A user's choice in a grid cell's combo editor: one of its items is picked, other text is typed.</summary>
    Public Sub PickValue(ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal row As Integer, ByVal fieldName As String, ByVal value As String)
        view.FocusedRowHandle = row
        view.FocusedColumn = view.Columns(fieldName)
        view.ShowEditor()
        If view.ActiveEditor.Items.Contains(value) Then view.ActiveEditor.SelectedItem = value Else view.ActiveEditor.Text = value
    End Sub

    ''' <summary>The message of the newest alert window that is open, or Nothing.</summary>
    Public Function LastAlert() As String
        Return Run(Function() Application.OpenForms.OfType(Of LPO_system.frmAlert)().Select(Function(f) f.lblMsg.Text).LastOrDefault())
    End Function

    ''' <summary>Waits, letting the UI thread work, until the condition holds or the time is up.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 10) As Boolean
        Dim until = Date.Now.AddSeconds(seconds)
        While Date.Now < until
            If Run(condition) Then Return True
            Thread.Sleep(50)
        End While
        Return False
    End Function

    ''' <summary>
    ''' A clean start for a test: no open forms, no default form instances, no answers left, and a new
    ''' database made from the program's schema, which My.Settings points at.
    ''' </summary>
    Public Sub Reset()
        If host Is Nothing Then StartThread()
        Run(Sub()
                For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                    f.Close()
                Next
                Dim forms = LPO_system.My.MyProject.Forms
                For Each p In forms.GetType().GetProperties().Where(Function(x) GetType(Form).IsAssignableFrom(x.PropertyType))
                    p.SetValue(forms, Nothing)
                Next
            End Sub)
        SyncLock replies
            replies.Clear()
        End SyncLock
        Prompts.Clear()
        Errors.Clear()
        If server IsNot Nothing Then server.Stop()
        Dim dbFile = Path.Combine(Path.GetTempPath(), "lpo-test-" & Guid.NewGuid().ToString("N") & ".db")
        server = New SqlServer.TdsServer(0, dbFile, Path.Combine(Path.GetDirectoryName(GetType(UI).Assembly.Location), "Database", "LPOsystem.sql"))
        server.Start()
        With LPO_system.My.MySettings.Default
            .SQL_CONNECTION_STRINGS = "Data Source=127.0.0.1," & server.Port & ";Initial Catalog=LPOsystem;User ID=sa;Password=test;Encrypt=False"
            .LOGGED_USER_ID = "admin"
            .LOGGED_USER_TYPE = "Admin"
        End With
    End Sub
End Module
