Partial Class AWGControlPanel
    Inherits System.Windows.Forms.Form

End Class
