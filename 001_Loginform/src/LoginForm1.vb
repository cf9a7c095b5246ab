''' <summary>
''' Checks a login against the Logi table and opens Form2 for a known account. The typed password is
''' hashed in the form its stored account uses: Base64 MD5 by default, or, when the stored value
''' holds a colon, PBKDF2-SHA256 with the stored salt, rebuilt as "salt:hash". FillBy then matches
''' the login and that exact string. A failed match leaves the window open; a match sets one public
''' role flag from the first row found.
''' </summary>
Public Class LoginForm1

    Public Admin As Boolean
    Public User As Boolean
    Public SuperAdmin As Boolean

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim hashedPassword As Byte() = New MD5CryptoServiceProvider().ComputeHash(New UTF8Encoding().GetBytes(PasswordTextBox.Text))
        Dim haslo As String = Convert.ToBase64String(hashedPassword)
        ' Form1 stores a password as "salt:hash" (PBKDF2, both in Base64); an account stored before that keeps its MD5 hash.
        Dim stored As LoginDataSet.LogiRow = Me.LogiTableAdapter.GetData().FindByLogin(UsernameTextBox.Text)
        If stored IsNot Nothing AndAlso stored.Haslo.Contains(":") Then
            Dim salt As String = stored.Haslo.Split(":"c)(0)
            hashedPassword = New Rfc2898DeriveBytes(New UTF8Encoding().GetBytes(PasswordTextBox.Text), Convert.FromBase64String(salt), 100000, HashAlgorithmName.SHA256).GetBytes(32)
            haslo = salt & ":" & Convert.ToBase64String(hashedPassword)
        End If
        ' FillBy returns the number of rows matched. An unknown login and a wrong password both
        ' give 0, so both get the same message.
        If Me.LogiTableAdapter.FillBy(Me.LoginDataSet.Logi, UsernameTextBox.Text, haslo) = 0 Then
            MsgBox("Nieprawidłowy login lub hasło", MsgBoxStyle.Exclamation)
            Return
        End If
        ' A role other than these three sets no flag, but Form2 still opens. Flags set by an
        ' earlier login are never cleared here.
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
