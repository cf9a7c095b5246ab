' Runs the program as its Main does, on its own copy of Login.sdf, and takes a user's steps in its windows.
' The program's messages are modal: a timer closes each one and keeps its text.
Public Class ProgramTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own random temp folder, so every test starts from a fresh copy
    ''' of Login.sdf.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly messages As New List(Of String)
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread even inside a modal MsgBox loop, so it can read
    ''' and close each box while the program waits on it.
    ''' </summary>
    Private WithEvents closer As New Timer With {.Interval = 50}

    Public Sub New()
        Directory.CreateDirectory(folder)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Login.sdf"), Path.Combine(folder, "Login.sdf"))
        ' The connection string's |DataDirectory| resolves to this value, so the adapters below
        ' and the running program all use the temp copy.
        AppDomain.CurrentDomain.SetData("DataDirectory", folder)
        ' Both accounts are stored as unsalted MD5, so their logins take OK_Click's MD5 branch.
        ' The admin account already comes with the database file.
        Using adapter As New LogiTableAdapter()
            adapter.Insert("ania", Hash("ania1"), "Admin")
            adapter.Insert("jan", Hash("jan1"), "User")
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Clearing the value lets later code fall back to the program's folder. The folder and its
        ' database are then removed recursively.
        AppDomain.CurrentDomain.SetData("DataDirectory", Nothing)
        Directory.Delete(folder, True)
    End Sub

    ''' <summary>
    ''' This is the same Base64-of-MD5 form that OK_Click computes, so these rows can match. A
    ''' 16-byte digest gives 24 characters ending in "==".
    ''' </summary>
    Private Shared Function Hash(password As String) As String
        Return Convert.ToBase64String(New MD5CryptoServiceProvider().ComputeHash(New UTF8Encoding().GetBytes(password)))
    End Function

    Private Sub closer_Tick(sender As Object, e As EventArgs) Handles closer.Tick
        ' The array is taken first because closing a window removes it from OpenForms while the
        ' loop would still be walking it.
        For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToArray()
            ' The text is read through reflection from a private field. If no such field exists,
            ' GetField returns Nothing and GetValue throws.
            messages.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
            box.Close()
        Next
    End Sub

    ' Starts the program and takes one step a tick once its login window is up. Returns whether the program then
    ' ended by itself; a step that fails ends it and fails the test. Windows left open go, as with the program's process.
    Private Function RunProgram(ParamArray steps() As Action) As Boolean
        Dim taken As Integer = 0
        Dim ended As Boolean = True
        Dim failure As Exception = Nothing
        Dim stepper As New Timer With {.Interval = 100}
        ' The timer stops before the step runs, so a step that waits on a message box can't be
        ' entered again by the next tick. It restarts only when the step is done.
        AddHandler stepper.Tick, Sub()
                                     stepper.Stop()
                                     taken += 1
                                     Try
                                         ' Ticks after the last step take no step; they only give
                                         ' the program time to end on its own.
                                         If taken <= steps.Length Then steps(taken - 1)()
                                     Catch ex As Exception
                                         failure = ex
                                     End Try
                                     ' With 2 steps, ticks 1 and 2 run the steps and ticks 3 to 11
                                     ' idle. Tick 12 fails 12 < 12, so the program is forced to
                                     ' exit and ended is False.
                                     If failure Is Nothing AndAlso taken < steps.Length + 10 Then
                                         stepper.Start()
                                     Else
                                         ended = False
                                         Application.Exit()
                                     End If
                                 End Sub
        messages.Clear()
        closer.Start()
        stepper.Start()
        ' Main runs the program's message loop, and both timers fire inside it. Main returns only
        ' once the program ends, by itself or through Application.Exit.
        Login_form.My.MyApplication.Main(New String() {})
        stepper.Stop()
        closer.Stop()
        ' Disposing the leftover windows makes the My.Forms default instances come back new in the
        ' next run.
        For Each window As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            window.Dispose()
        Next
        ' The step's exception is rethrown only after the loop has ended, as the inner exception,
        ' so the test fails with its cause.
        If failure IsNot Nothing Then Throw New Exception("A step failed", failure)
        Return ended
    End Function

    Private Shared Sub LogIn(login As String, password As String)
        Dim window As LoginForm1 = Login_form.My.MyProject.Forms.LoginForm1
        window.UsernameTextBox.Text = login
        window.PasswordTextBox.Text = password
        ' PerformClick runs OK_Click synchronously, including any MsgBox it shows, which closer
        ' closes.
        window.OK.PerformClick()
    End Sub

    Private Shared Sub Register(account As String, password As String, role As String)
        Dim window As Form1 = Login_form.My.MyProject.Forms.Form1
        ' Focus moves through the controls as a user would, so their focus events fire before the
        ' button is clicked.
        window.LoginTextBox.Focus()
        window.LoginTextBox.Text = account
        window.HasloTextBox.Focus()
        window.HasloTextBox.Text = password
        window.TypUzytkownikaComboBox.Focus()
        window.TypUzytkownikaComboBox.Text = role
        window.Button1.Focus()
        window.Button1.PerformClick()
    End Sub

    Private Shared Function OpenWindows() As String()
        ' Only visible windows count, by their Name, so a hidden window is not reported.
        Return Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).Select(Function(f) f.Name).ToArray()
    End Function

    <Fact>
    Public Sub OpensTheLoginWindowFirstAndCancelEndsTheProgram()
        ' True here means the program ended by itself after Cancel, within the ten spare ticks.
        Assert.True(RunProgram(Sub() Assert.Equal({"LoginForm1"}, OpenWindows()),
                               Sub() Login_form.My.MyProject.Forms.LoginForm1.Cancel.PerformClick()))
    End Sub

    <Theory>
    <InlineData("admin", "admin", "SuperAdmin")>
    <InlineData("ania", "ania1", "Admin")>
    <InlineData("jan", "jan1", "User")>
    Public Sub GreetsEachRoleAndClosingTheMainWindowEndsTheProgram(account As String, password As String, role As String)
        ' The second step runs after the greeting box is closed. It expects exactly one message,
        ' and Button1 enabled only for SuperAdmin. Closing Form2 must then end the program.
        Assert.True(RunProgram(Sub() LogIn(account, password),
                               Sub()
                                   Dim main As Form2 = Login_form.My.MyProject.Forms.Form2
                                   Assert.Equal({"Witaj " & role}, messages)
                                   Assert.Equal({"Form2"}, OpenWindows())
                                   Assert.Equal(role, main.Label1.Text)
                                   Assert.Equal(role = "SuperAdmin", main.Button1.Enabled)
                                   main.Close()
                               End Sub))
    End Sub

    <Fact>
    Public Sub RefusesAWrongPasswordOrAnUnknownLogin()
        ' A wrong password, an unknown login and an empty login each get the same message, and the
        ' login window stays the only one shown.
        Assert.True(RunProgram(Sub() LogIn("admin", "ania1"),
                               Sub() LogIn("nobody", "admin"),
                               Sub() LogIn("", ""),
                               Sub()
                                   Assert.Equal(3, messages.Count)
                                   Assert.All(messages, Sub(text) Assert.Equal("Nieprawidłowy login lub hasło", text))
                                   Assert.Equal({"LoginForm1"}, OpenWindows())
                                   Login_form.My.MyProject.Forms.LoginForm1.Cancel.PerformClick()
                               End Sub))
    End Sub

    <Fact>
    Public Sub RegistersUsersWhoThenLogInWithTheirRoles()
        ' After admin logs in, Button1 on Form2 brings up Form1. Two accounts are then registered
        ' there with the same password, so the stored values can be compared.
        Assert.True(RunProgram(Sub() LogIn("admin", "admin"),
                               Sub() Login_form.My.MyProject.Forms.Form2.Button1.PerformClick(),
                               Sub() Register("ewa", "ewa1", "Admin"),
                               Sub() Register("olek", "ewa1", "User"),
                               Sub()
                                   Assert.Equal({"Witaj SuperAdmin", "Dodano nowego użytkownika", "Dodano nowego użytkownika"}, messages)
                                   ' The login box is empty after a registration, and Button2
                                   ' returns to a visible Form2.
                                   Assert.Equal("", Login_form.My.MyProject.Forms.Form1.LoginTextBox.Text)
                                   Login_form.My.MyProject.Forms.Form1.Button2.PerformClick()
                                   Assert.True(Login_form.My.MyProject.Forms.Form2.Visible)
                                   Login_form.My.MyProject.Forms.Form2.Close()
                               End Sub))
        ' DataDirectory still points at the temp copy here, so this reads what the run saved.
        Dim table As LoginDataSet.LogiDataTable = New LogiTableAdapter().GetData()
        Assert.Equal({"admin", "ania", "ewa", "jan", "olek"}, table.Select(Function(row) row.Login).OrderBy(Function(name) name))
        ' The same password is stored salted, as "salt:hash", and so differently for each account.
        Assert.NotEqual(table.FindByLogin("ewa").Haslo, table.FindByLogin("olek").Haslo)
        For Each account In {({"ewa", "ewa1", "Admin"}), ({"olek", "ewa1", "User"})}
            ' A 16-byte salt gives 24 Base64 characters (22 plus "=="), and a 32-byte hash gives
            ' 44 (43 plus "="), as OK_Click's GetBytes(32) expects.
            Assert.Matches("^[A-Za-z0-9+/]{22}==:[A-Za-z0-9+/]{43}=$", table.FindByLogin(account(0)).Haslo)
            Assert.Equal(account(2), table.FindByLogin(account(0)).TypUzytkownika)
            ' Each new account logs in through OK_Click's PBKDF2 branch in a run of its own.
            Assert.True(RunProgram(Sub() LogIn(account(0), account(1)),
                                   Sub()
                                       Assert.Equal(account(2), Login_form.My.MyProject.Forms.Form2.Label1.Text)
                                       Login_form.My.MyProject.Forms.Form2.Close()
                                   End Sub))
        Next
    End Sub

End Class
