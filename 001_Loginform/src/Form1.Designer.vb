<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim LoginLabel As System.Windows.Forms.Label
        Dim HasloLabel As System.Windows.Forms.Label
        Dim TypUzytkownikaLabel As System.Windows.Forms.Label
        Me.LoginTextBox = New System.Windows.Forms.TextBox()
        Me.LogiBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.LoginDataSet = New Login_form.LoginDataSet()
        Me.HasloTextBox = New System.Windows.Forms.TextBox()
        Me.TypUzytkownikaComboBox = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.LogiTableAdapter = New Login_form.LoginDataSetTableAdapters.LogiTableAdapter()
        Me.TableAdapterManager = New Login_form.LoginDataSetTableAdapters.TableAdapterManager()
        LoginLabel = New System.Windows.Forms.Label()
        HasloLabel = New System.Windows.Forms.Label()
        TypUzytkownikaLabel = New System.Windows.Forms.Label()
        CType(Me.LogiBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LoginDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LoginLabel
        '
        LoginLabel.AutoSize = True
        LoginLabel.Location = New System.Drawing.Point(7, 15)
        LoginLabel.Name = "LoginLabel"
        LoginLabel.Size = New System.Drawing.Size(36, 13)
        LoginLabel.TabIndex = 1
        LoginLabel.Text = "Login:"
        '
        'HasloLabel
        '
        HasloLabel.AutoSize = True
        HasloLabel.Location = New System.Drawing.Point(7, 41)
        HasloLabel.Name = "HasloLabel"
        HasloLabel.Size = New System.Drawing.Size(37, 13)
        HasloLabel.TabIndex = 3
        HasloLabel.Text = "Haslo:"
        '
        'TypUzytkownikaLabel
        '
        TypUzytkownikaLabel.AutoSize = True
        TypUzytkownikaLabel.Location = New System.Drawing.Point(7, 67)
        TypUzytkownikaLabel.Name = "TypUzytkownikaLabel"
        TypUzytkownikaLabel.Size = New System.Drawing.Size(92, 13)
        TypUzytkownikaLabel.TabIndex = 5
        TypUzytkownikaLabel.Text = "Typ Uzytkownika:"
        '
        'LoginTextBox
        '
        Me.LoginTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.LogiBindingSource, "Login", True))
        Me.LoginTextBox.Location = New System.Drawing.Point(105, 12)
        Me.LoginTextBox.Name = "LoginTextBox"
        Me.LoginTextBox.Size = New System.Drawing.Size(121, 20)
        Me.LoginTextBox.TabIndex = 2
        '
        'LogiBindingSource
        '
        Me.LogiBindingSource.DataMember = "Logi"
        Me.LogiBindingSource.DataSource = Me.LoginDataSet
        '
        'LoginDataSet
        '
        Me.LoginDataSet.DataSetName = "LoginDataSet"
        Me.LoginDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'HasloTextBox
        '
        Me.HasloTextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.LogiBindingSource, "Haslo", True))
        Me.HasloTextBox.Location = New System.Drawing.Point(105, 38)
        Me.HasloTextBox.Name = "HasloTextBox"
        Me.HasloTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.HasloTextBox.Size = New System.Drawing.Size(121, 20)
        Me.HasloTextBox.TabIndex = 4
        '
        'TypUzytkownikaComboBox
        '
        Me.TypUzytkownikaComboBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.LogiBindingSource, "TypUzytkownika", True))
        Me.TypUzytkownikaComboBox.FormattingEnabled = True
        Me.TypUzytkownikaComboBox.Items.AddRange(New Object() {"User", "Admin", "SuperAdmin"})
        Me.TypUzytkownikaComboBox.Location = New System.Drawing.Point(105, 64)
        Me.TypUzytkownikaComboBox.Name = "TypUzytkownikaComboBox"
        Me.TypUzytkownikaComboBox.Size = New System.Drawing.Size(121, 21)
        Me.TypUzytkownikaComboBox.TabIndex = 6
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(13, 111)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Zarejestruj"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(151, 111)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "Powrót"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'LogiTableAdapter
        '
        Me.LogiTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.LogiTableAdapter = Me.LogiTableAdapter
        Me.TableAdapterManager.UpdateOrder = Login_form.LoginDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(248, 148)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(LoginLabel)
        Me.Controls.Add(Me.LoginTextBox)
        Me.Controls.Add(HasloLabel)
        Me.Controls.Add(Me.HasloTextBox)
        Me.Controls.Add(TypUzytkownikaLabel)
        Me.Controls.Add(Me.TypUzytkownikaComboBox)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        CType(Me.LogiBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LoginDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LoginDataSet As Login_form.LoginDataSet
    Friend WithEvents LogiBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents LogiTableAdapter As Login_form.LoginDataSetTableAdapters.LogiTableAdapter
    Friend WithEvents TableAdapterManager As Login_form.LoginDataSetTableAdapters.TableAdapterManager
    Friend WithEvents LoginTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HasloTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TypUzytkownikaComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
