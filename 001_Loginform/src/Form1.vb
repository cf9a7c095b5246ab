Imports System.Security.Cryptography
Imports System.Text

Public Class Form1

    Dim saltGenerator As New RNGCryptoServiceProvider()
    Dim hashedPassword As Byte()
    Dim encoder As New UTF8Encoding()
    Public hash As String

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LogiTableAdapter.Fill(Me.LoginDataSet.Logi)
        ' Starts on a new empty row so the bound boxes edit a new user.
        LogiBindingSource.AddNew()
        LogiBindingSource.MoveLast()
        LoginForm1.Hide()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim salt(15) As Byte
        saltGenerator.GetBytes(salt)
        ' PBKDF2 with a fresh 16-byte random salt, 100000 SHA-256 iterations and a 32-byte output.
        hashedPassword = New Rfc2898DeriveBytes(encoder.GetBytes(HasloTextBox.Text), salt, 100000, HashAlgorithmName.SHA256).GetBytes(32)
        ' Stored as Base64 salt, colon, Base64 hash: 24 + 1 + 44 = 69 characters.
        hash = Convert.ToBase64String(salt) & ":" & Convert.ToBase64String(hashedPassword)
        HasloTextBox.Text = hash
        ' The hash is written back through the binding before EndEdit, so the row stores it and
        ' not the typed password.
        HasloTextBox.DataBindings("Text").WriteValue()
        LogiBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.LoginDataSet)
        Me.LogiTableAdapter.Update(Me.LoginDataSet.Logi)
        MsgBox("Dodano nowego użytkownika")
        LogiBindingSource.AddNew()
        LogiBindingSource.MoveLast()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Form2.Show()
    End Sub

End Class
