Imports System.ComponentModel
Imports System.Reflection

''' <summary>
''' ER の画面を Xvfb 上で操作する：メッセージボックスへの応答（表示文を記録）、ファイルダイアログでのファイル選択、
''' 入力欄への入力（Leave / Validating / Validated を利用者の操作と同じ順に起こす）。
''' </summary>
Public Module ErUi
    ''' <summary>表示されたメッセージ（表示順）</summary>
    Public ReadOnly Shown As New List(Of String)
    ''' <summary>次のメッセージボックスへの応答（空なら はい／OK）</summary>
    Public ReadOnly Answers As New Queue(Of DialogResult)
    ''' <summary>次のファイルダイアログで選ぶファイル</summary>
    Public FileToChoose As String

    ''' <summary>作業フォルダ（テストの出力フォルダ）からの ER の起動：メッセージ → ER110（マスタ・../data の読込）。</summary>
    Public Sub StartEr(dataFolder As String)
        ' Points ComSpec at the cmd.exe in the test output folder, so anything in the program that
        ' starts a shell through that variable finds that copy.
        Environment.SetEnvironmentVariable("ComSpec", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "cmd.exe"))
        ' ER110 needs the data folder to exist; without it, ER110 ends with Abort and a
        ' missing-folder log entry, as StartupTests shows.
        Directory.CreateDirectory(dataFolder)
        MessageManager.Initialize()
        Using er110 As New ER110()
            ' ER110 runs modally and must end with OK, so a failed startup fails the test before
            ' the responder is attached.
            Assert.Equal(DialogResult.OK, er110.ShowDialog())
        End Using
        ' Clears text recorded and answers queued by earlier tests, so every test starts with an
        ' empty record and default answers.
        Shown.Clear() : Answers.Clear()
        ' Removing before adding keeps exactly one subscription when StartEr runs again without
        ' StopEr; a second one would answer and record each box twice.
        RemoveHandler Application.Idle, AddressOf Idle
        AddHandler Application.Idle, AddressOf Idle
    End Sub

    ''' <summary>プログラムの主画面：ER120 の既定インスタンス（My.Forms.ER120。ER130 は閉じるときこれを表示する）</summary>
    Public Function MainForm() As ER120
        ' The My.Forms default instances belong to the program's assembly, so the non-public
        ' static Forms property of ER.My.MyProject is read by reflection.
        Dim forms As Object = GetType(ER120).Assembly.GetType("ER.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        ' Reading the ER120 property gives that form's default instance, the same object the
        ' program itself uses.
        Return CType(forms.GetType().GetProperty("ER120").GetValue(forms), ER120)
    End Function

    ''' <summary>開いている画面を閉じ、応答をやめる。</summary>
    Public Sub StopEr()
        ' The responder is detached first, so forms closed here raise no automatic answers.
        RemoveHandler Application.Idle, AddressOf Idle
        ' ToList takes a snapshot, because closing a form removes it from OpenForms while the loop
        ' runs. Abort lets code waiting on ShowDialog tell this apart from a normal finish.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.DialogResult = DialogResult.Abort
            f.Close()
        Next
    End Sub

    ''' <summary>
    ''' Runs each time the message loop goes idle. It answers every visible message box and, while
    ''' FileToChoose is set, fills in the file dialog. Forms are recognised by type name and read
    ''' through private fields.
    ''' </summary>
    Private Sub Idle(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' Only forms on screen are handled, so a box is recorded once it is actually
            ' displayed.
            If Not f.Visible Then Continue For
            Dim t As Type = f.GetType()
            If t.Name = "MessageBoxForm" Then
                ' The text comes from the box's private field, so Shown holds what a user would
                ' read, in display order.
                Shown.Add(CStr(t.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                Dim buttons = CType(t.GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), MessageBoxButtons)
                ' Each box takes one queued answer. With the queue empty, a Yes/No box gets Yes
                ' and any other box gets OK; for example, a queue holding No answers the first box
                ' No and the next one OK. Setting DialogResult ends the modal box.
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), If(buttons = MessageBoxButtons.YesNo, DialogResult.Yes, DialogResult.OK))
            ElseIf t.Name = "DialogForm" AndAlso FileToChoose IsNot Nothing Then
                ' The name field is the first exact ComboBox with an editable drop-down, found
                ' depth-first through All; First throws if the dialog has none.
                Dim nameBox As ComboBox = All(f).OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                ' FileToChoose is cleared at once, so a later idle pass or the next dialog does
                ' not choose the same file again.
                nameBox.Text = FileToChoose : FileToChoose = Nothing
                CType(f.AcceptButton, Button).PerformClick()
            End If
        Next
    End Sub

    Private Function All(c As Control) As IEnumerable(Of Control)
        ' Flattens the control tree pre-order: each child comes before all of its descendants,
        ' recursively.
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(All(x)))
    End Function

    ''' <summary>
    ''' Gives the same text the program shows for id with p filled in, so tests can compare it with
    ''' Shown.
    ''' </summary>
    Public Function Msg(id As String, ParamArray p As String()) As String
        Return MessageManager.GetMessage(id, p)
    End Function

    ''' <summary>最初に表示された T の画面を一度だけ act に渡す。</summary>
    Public Sub WhenShown(Of T As Form)(act As Action(Of T))
        ' h is declared before it is assigned so that the lambda can refer to itself and detach.
        Dim h As EventHandler = Nothing
        h = Sub(s, e)
                Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                If f Is Nothing Then Return
                ' Detaching before act runs ensures act is called once, even if act pumps messages
                ' or opens further dialogs.
                RemoveHandler Application.Idle, h
                act(f)
            End Sub
        AddHandler Application.Idle, h
    End Sub

    Public Function Ctl(f As Control, name As String) As Control
        ' Searches all descendants; when no control has that name, indexing the empty result
        ' throws and fails the test at the lookup.
        Return f.Controls.Find(name, True)(0)
    End Function

    Public Sub Press(f As Control, name As String)
        CType(Ctl(f, name), Button).PerformClick()
    End Sub

    ''' <summary>一覧の行 row・列 col のボタンを押す</summary>
    Public Sub PressCell(grid As DataGridView, col As Integer, row As Integer)
        ' Calls the grid's protected OnCellContentClick, so CellContentClick handlers run without
        ' a mouse; col and row are zero-based.
        Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(col, row))
    End Sub

    Private Sub Raise(c As Control, handler As String, e As EventArgs)
        ' Looks up the protected method on the control's runtime type and invokes it with e; an
        ' unknown name fails because the lookup returns Nothing.
        c.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>欄に入力して離れる（Leave → Validating → Validated）。Validating が取り消せば True。</summary>
    Public Function Input(f As Control, name As String, text As String) As Boolean
        Dim c As Control = Ctl(f, name)
        ' A DropDownList combo does not take free text, so the exact matching item is selected
        ' instead; FindStringExact gives -1 when nothing matches, which leaves no item selected.
        If TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDownList Then
            CType(c, ComboBox).SelectedIndex = CType(c, ComboBox).FindStringExact(text)
        Else
            c.Text = text
        End If
        Return Leave(c)
    End Function

    Public Function Leave(c As Control) As Boolean
        ' Raises the events in the order a user's focus change would, without moving focus.
        ' Validated is skipped when Validating cancels, and the Cancel flag is what Input returns.
        Raise(c, "OnLeave", EventArgs.Empty)
        Dim ce As New CancelEventArgs()
        Raise(c, "OnValidating", ce)
        If Not ce.Cancel Then Raise(c, "OnValidated", EventArgs.Empty)
        Return ce.Cancel
    End Function

    ''' <summary>ER_*.dat の 132 項目（Shift_JIS、タブ区切り）</summary>
    Public Function ReadEntry(file As String) As String()
        ' Code page 932 is Shift_JIS. Splitting on tabs gives one element per field, so a complete
        ' entry of 132 fields yields 132 elements.
        Return IO.File.ReadAllText(file, Encoding.GetEncoding(932)).Split(ControlChars.Tab)
    End Function
End Module
