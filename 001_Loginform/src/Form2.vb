''' <summary>
''' Greets the logged-in role read from flags on LoginForm1, shows it in a label and hides the login
''' form; closing this window closes the login form too.
''' </summary>
Public Class Form2
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Form1.Show()
    End Sub

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Flags are checked in order, so only the first true one applies.
        If LoginForm1.Admin = True Then
            MsgBox("Witaj Admin", MsgBoxStyle.Information)
            Label1.Text = "Admin"
            LoginForm1.Hide()
            LoginForm1.Admin = False
            Button1.Enabled = False
        ElseIf LoginForm1.User = True Then
            MsgBox("Witaj User", MsgBoxStyle.Information)
            Label1.Text = "User"
            LoginForm1.Hide()
            LoginForm1.Admin = False
            Button1.Enabled = False
        ElseIf LoginForm1.SuperAdmin = True Then
            MsgBox("Witaj SuperAdmin", MsgBoxStyle.Information)
            Label1.Text = "SuperAdmin"
            LoginForm1.Hide()
            LoginForm1.Admin = False
        End If
    End Sub

    Private Sub Form2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        LoginForm1.Close()
    End Sub
End Class
