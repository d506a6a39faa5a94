Public Class VIPModulePadding

End Class
