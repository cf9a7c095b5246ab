Public Class LoginForm1

    Public Admin As Boolean
    Public User As Boolean
    Public SuperAdmin As Boolean

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim hashedPassword As Byte() = New MD5CryptoServiceProvider().ComputeHash(New UTF8Encoding().GetBytes(PasswordTextBox.Text))
        If Me.LogiTableAdapter.FillBy(Me.LoginDataSet.Logi, UsernameTextBox.Text, Convert.ToBase64String(hashedPassword)) = 0 Then
            MsgBox("Nieprawidłowy login lub hasło", MsgBoxStyle.Exclamation)
            Return
        End If
        Select Case Me.LoginDataSet.Logi(0).TypUzytkownika
            Case "SuperAdmin"
                SuperAdmin = True
            Case "Admin"
                Admin = True
            Case "User"
                User = True
        End Select
        Form2.Show()
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

End Class
