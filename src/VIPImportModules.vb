Public Class VIPImportModules

End Class
