' Uses the data layer as a caller would, on the Login.sdf beside the program.
Module Program

    Function Hash(password As String) As String
        ' This is the unsalted Base64 MD5 form that LoginForm1 checks, so the FillBy below finds
        ' jan.
        Return Convert.ToBase64String(New MD5CryptoServiceProvider().ComputeHash(New UTF8Encoding().GetBytes(password)))
    End Function

    Sub Main()
        Dim adapter As New LogiTableAdapter()
        adapter.Insert("jan", Hash("tajne"), "User")
        adapter.Insert("anna", Hash("haslo1"), "Admin")

        Dim found As New LoginDataSet.LogiDataTable()
        adapter.FillBy(found, "jan", Hash("tajne"))
        Console.WriteLine("Found: {0} ({1})", found(0).Login, found(0).TypUzytkownika)

        ' This overload keeps the login and changes jan's password and role; its last argument
        ' selects the row.
        adapter.Update(Hash("tajne"), "Admin", "jan")
        adapter.Delete("anna")

        ' The listing shows jan now as Admin and no anna, besides any accounts the file already
        ' held.
        For Each row As LoginDataSet.LogiRow In adapter.GetData()
            Console.WriteLine("{0,-10} {1,-10} {2}", row.Login, row.TypUzytkownika, row.Haslo)
        Next
    End Sub

End Module
