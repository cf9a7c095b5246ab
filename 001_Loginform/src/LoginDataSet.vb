Partial Class LoginDataSet

    Partial Class LogiDataTable

    End Class

End Class
