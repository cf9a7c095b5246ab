Imports System.Security.Cryptography
Imports System.Text

Public Class Form1

    Dim md5Hasher As New MD5CryptoServiceProvider()
    Dim hashedPassword As Byte()
    Dim encoder As New UTF8Encoding()
    Public harsh As String

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LogiTableAdapter.Fill(Me.LoginDataSet.Logi)
        LogiBindingSource.AddNew()
        LogiBindingSource.MoveLast()
        LoginForm1.Hide()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        hashedPassword = md5Hasher.ComputeHash(encoder.GetBytes(HasloTextBox.Text))
        harsh = Convert.ToBase64String(hashedPassword)
        HasloTextBox.Text = harsh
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
