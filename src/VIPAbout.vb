Public Class VIPAbout

End Class
