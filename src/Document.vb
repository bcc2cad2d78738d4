Partial Class Document
    Partial Public Class InitgPtyDataTable

    End Class

End Class
