' Stand-in for SQL Server Compact (System.Data.SqlServerCe), which no registry serves and whose engine runs only
' on Windows. It holds only the members that LogiTableAdapter uses, and SQLite (Microsoft.Data.Sqlite) does the work
' on the same database file, Login.sdf.
Namespace System.Data.SqlServerCe

    Public Class SqlCeConnection
        Inherits SqliteConnection

        ' Like SQL Server Compact, |DataDirectory| is the AppDomain's "DataDirectory" value, else the program's folder.
        Public Overrides Property ConnectionString As String
            Get
                Return MyBase.ConnectionString
            End Get
            Set(value As String)
                Dim dataDirectory As String = If(CStr(AppDomain.CurrentDomain.GetData("DataDirectory")), AppDomain.CurrentDomain.BaseDirectory)
                MyBase.ConnectionString = value?.Replace("|DataDirectory|", dataDirectory).Replace("\"c, Path.DirectorySeparatorChar)
            End Set
        End Property
    End Class

    Public Class SqlCeCommand
        Inherits SqliteCommand

        Public Shadows Property Connection As SqlCeConnection
            Get
                Return CType(MyBase.Connection, SqlCeConnection)
            End Get
            Set(value As SqlCeConnection)
                MyBase.Connection = value
            End Set
        End Property

        Public Shadows Property Transaction As SqlCeTransaction
    End Class

    ' The table adapters only hand a transaction on to their commands; nothing in the program begins one.
    Public Class SqlCeTransaction
    End Class

    Public Class SqlCeParameter
        Inherits SqliteParameter

        Private _sourceVersion As DataRowVersion

        ' SQLite types a value by itself, and precision and scale mean nothing to it. A size of 0 is "no limit" to
        ' SQL Server Compact but cuts a string to nothing in SQLite, so only a real limit is handed on.
        Public Sub New(parameterName As String, dbType As SqlDbType, size As Integer, direction As ParameterDirection, isNullable As Boolean,
                       precision As Byte, scale As Byte, sourceColumn As String, sourceVersion As DataRowVersion, value As Object)
            MyBase.New(parameterName, value)
            If size > 0 Then Me.Size = size
            Me.Direction = direction
            Me.IsNullable = isNullable
            Me.SourceColumn = sourceColumn
            Me.SourceVersion = sourceVersion
        End Sub

        ' DbParameter keeps no source version, and Update and Delete find a row by its original login.
        Public Overrides Property SourceVersion As DataRowVersion
            Get
                Return _sourceVersion
            End Get
            Set(value As DataRowVersion)
                _sourceVersion = value
            End Set
        End Property
    End Class

    Public Class SqlCeDataAdapter
        Inherits DbDataAdapter

        Public Shadows Property InsertCommand As SqlCeCommand
            Get
                Return CType(MyBase.InsertCommand, SqlCeCommand)
            End Get
            Set(value As SqlCeCommand)
                MyBase.InsertCommand = value
            End Set
        End Property

        Public Shadows Property UpdateCommand As SqlCeCommand
            Get
                Return CType(MyBase.UpdateCommand, SqlCeCommand)
            End Get
            Set(value As SqlCeCommand)
                MyBase.UpdateCommand = value
            End Set
        End Property

        Public Shadows Property DeleteCommand As SqlCeCommand
            Get
                Return CType(MyBase.DeleteCommand, SqlCeCommand)
            End Get
            Set(value As SqlCeCommand)
                MyBase.DeleteCommand = value
            End Set
        End Property
    End Class

End Namespace
