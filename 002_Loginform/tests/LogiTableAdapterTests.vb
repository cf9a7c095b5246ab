' Each test works on its own copy of Login.sdf, which holds the starting account admin (SuperAdmin).
Public Class LogiTableAdapterTests
    Implements IDisposable

    ''' <summary>
    ''' This is the Haslo stored for admin in the starting Login.sdf; the tests compare against it
    ''' as it stands.
    ''' </summary>
    Private Const AdminHash As String = "ISMvKXpXpadDiUoOSoAfww=="
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly adapter As New LogiTableAdapter()

    Public Sub New()
        Directory.CreateDirectory(folder)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Login.sdf"), Path.Combine(folder, "Login.sdf"))
        AppDomain.CurrentDomain.SetData("DataDirectory", folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        adapter.Dispose()
        AppDomain.CurrentDomain.SetData("DataDirectory", Nothing)
        Directory.Delete(folder, True)
    End Sub

    Private Function Logins() As String()
        ' Each row is flattened to "login hash role", so a whole account compares as one string.
        Return adapter.GetData().Select(Function(row) row.Login & " " & row.Haslo & " " & row.TypUzytkownika).ToArray()
    End Function

    <Fact>
    Public Sub ListsTheAccounts()
        Dim table As New LoginDataSet.LogiDataTable()
        ' Fill clears the table before reading, so the stale row is gone, table(0) is admin, and
        ' the count covers only rows read from the file.
        table.AddLogiRow("stale", "x", "User")
        Assert.Equal(1, adapter.Fill(table))
        Assert.Equal("admin", table(0).Login)
        Assert.Equal({"admin " & AdminHash & " SuperAdmin"}, Logins())
    End Sub

    <Fact>
    Public Sub FindsAnAccountByLoginAndPasswordHash()
        Dim table As New LoginDataSet.LogiDataTable()
        Assert.Equal(1, adapter.FillBy(table, "admin", AdminHash))
        Assert.Equal("SuperAdmin", table(0).TypUzytkownika)
        ' Only an exact match is found: a hash differing in one character, or an unknown login,
        ' returns 0.
        Assert.Equal(0, adapter.FillBy(table, "admin", "ISMvKXpXpadDiUoOSoAfwx=="))
        Assert.Equal(0, adapter.FillBy(table, "nobody", AdminHash))
        ' Each FillBy clears the table too, so the failed lookups leave it empty.
        Assert.Equal(0, table.Count)
    End Sub

    <Fact>
    Public Sub AddsAccounts()
        Assert.Equal(1, adapter.Insert("jan", "hash1", "User"))
        Dim table As New LoginDataSet.LogiDataTable()
        table.AddLogiRow("anna", "hash2", "Admin")
        ' Update on a table saves its added row through the insert command and returns the number
        ' of rows saved.
        Assert.Equal(1, adapter.Update(table))
        Assert.Equal({"admin " & AdminHash & " SuperAdmin", "anna hash2 Admin", "jan hash1 User"}, Logins().OrderBy(Function(s) s))
        ' A null login is refused with ArgumentNullException.
        Assert.Throws(Of ArgumentNullException)(Sub() adapter.Insert(Nothing, "hash", "User"))
    End Sub

    <Fact>
    Public Sub ChangesAndRemovesAccounts()
        adapter.Insert("jan", "hash1", "User")
        adapter.Insert("anna", "hash2", "Admin")
        ' The four-argument overload also renames; the last argument is the login the row is found
        ' by.
        Assert.Equal(1, adapter.Update("janek", "hash3", "Admin", "jan"))
        Assert.Equal(1, adapter.Update("hash4", "SuperAdmin", "anna"))
        ' Nothing here protects the starting admin account from deletion.
        Assert.Equal(1, adapter.Delete("admin"))
        Assert.Equal({"anna hash4 SuperAdmin", "janek hash3 Admin"}, Logins().OrderBy(Function(s) s))
    End Sub

    <Fact>
    Public Sub SavesChangedAndDeletedRowsOfATableByTheirOriginalLogin()
        adapter.Insert("jan", "hash1", "User")
        Dim table As LoginDataSet.LogiDataTable = adapter.GetData()
        ' The renamed row is saved by its original login, "jan". One changed row plus one deleted
        ' row gives the 2 rows saved.
        table.FindByLogin("jan").Login = "janek"
        table.FindByLogin("admin").Delete()
        Assert.Equal(2, adapter.Update(table))
        Assert.Equal({"janek hash1 User"}, Logins())
    End Sub

End Class
