Public Class VIPImportLayout

End Class
