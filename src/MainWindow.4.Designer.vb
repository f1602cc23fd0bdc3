Partial Class MainWindow
    Inherits System.Windows.Forms.Form

End Class
