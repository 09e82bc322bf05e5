''' <summary>Drives the library's dialogs on Xvfb and runs jobs as the caller program does.</summary>
Public Module Ui
    ''' <summary>
    ''' When the first visible form of type T is up (checked each time the UI goes idle), hands it to act once.
    ''' Returns the Idle handler, for a caller that removes it when no such form came.
    ''' </summary>
    Public Function OnDialog(Of T As Form)(act As Action(Of T)) As EventHandler
        Dim h As EventHandler = Nothing
        h = Sub(s, e)
                Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                If f Is Nothing Then Return
                RemoveHandler Application.Idle, h
                Application.DoEvents()
                act(f)
            End Sub
        AddHandler Application.Idle, h
        Return h
    End Function

    ''' <summary>Runs job, answering a FormC901/C902/C903 it shows with OK; returns that box's message (Nothing when none).</summary>
    Public Function AnswerMessage(Of T As Form)(job As Action) As String
        Dim text As String = Nothing
        Dim h = OnDialog(Of T)(Sub(f)
                                   text = Find(f, "lblMessage").Text
                                   Click(f, "btnOK")
                               End Sub)
        Try
            job()
        Finally
            RemoveHandler Application.Idle, h
        End Try
        Return text
    End Function

    Public Function Find(f As Control, name As String) As Control
        Return f.Controls.Find(name, True)(0)
    End Function

    ''' <summary>Clicks a button; one the form cannot select while its own loop runs (FormC400) gets its Click raised directly.</summary>
    Public Sub Click(f As Control, name As String)
        Dim b = DirectCast(Find(f, name), Button)
        If b.CanSelect Then b.PerformClick() Else GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(b, {EventArgs.Empty})
    End Sub

    Public Function Msg(id As String, ParamArray rep As String()) As String
        Return MessageFileManager.GetMessage(id, If(rep.Length = 0, Nothing, rep))
    End Function

    ''' <summary>Folder of the library DLL, where it reads VenusSetting.xml and message.xml.</summary>
    Public ReadOnly Property LibDir As String
        Get
            Return Path.GetDirectoryName(New Uri(GetType(DBAccess).Assembly.CodeBase).LocalPath)
        End Get
    End Property

    ''' <summary>
    ''' Runs job in an AppDomain whose entry program is Caller.exe (beside the tests), as the caller program
    ''' runs it; job leaves its result with AppDomain.CurrentDomain.SetData("out", …), which is returned.
    ''' </summary>
    Public Function AsCaller(job As CrossAppDomainDelegate) As Object
        Dim d = AppDomain.CreateDomain("caller", Nothing, AppDomain.CurrentDomain.SetupInformation)
        Try
            d.ExecuteAssembly(Path.Combine(LibDir, "Caller.exe"))
            d.DoCallBack(job)
            Return d.GetData("out")
        Finally
            AppDomain.Unload(d)
        End Try
    End Function

    ''' <summary>Replaces the library's VenusSetting.xml by edit(text) while body runs, then puts it back.</summary>
    Public Sub WithSetting(edit As Func(Of String, String), body As Action)
        Dim file = Path.Combine(LibDir, "VenusSetting.xml")
        Dim original = IO.File.ReadAllText(file)
        Try
            Dim text = edit(original)
            If text Is Nothing Then IO.File.Delete(file) Else IO.File.WriteAllText(file, text)
            body()
        Finally
            IO.File.WriteAllText(file, original)
        End Try
    End Sub
End Module
